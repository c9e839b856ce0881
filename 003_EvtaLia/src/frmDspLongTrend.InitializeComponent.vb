Partial Public Class frmDspLongTrend
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDspLongTrend))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.pnlLower = New System.Windows.Forms.Panel
        Me.vasMeas2 = New FarPoint.Win.Spread.FpSpread
        Me.vasMeas2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.spltData = New System.Windows.Forms.Splitter
        Me.pnlUpper = New System.Windows.Forms.Panel
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.lblGraphVal = New System.Windows.Forms.Label
        Me.picGraph = New System.Windows.Forms.PictureBox
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.spltGraph = New System.Windows.Forms.Splitter
        Me.tlbMain = New System.Windows.Forms.ToolBar
        Me.tlbBtnGraph0 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph1 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph2 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph3 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph4 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph5 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph6 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph7 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph8 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph9 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph10 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph11 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph12 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph13 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph14 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph15 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph16 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph17 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph18 = New System.Windows.Forms.ToolBarButton
        Me.imgLstMain = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlControl = New System.Windows.Forms.Panel
        Me.grpAxis = New System.Windows.Forms.GroupBox
        Me.cmbY1H = New System.Windows.Forms.ComboBox
        Me.btnReset = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbY2H = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbY2L = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbX1 = New System.Windows.Forms.ComboBox
        Me.lblY1L = New System.Windows.Forms.Label
        Me.lblX1L = New System.Windows.Forms.Label
        Me.cmbY1L = New System.Windows.Forms.ComboBox
        Me.grpReject = New System.Windows.Forms.GroupBox
        Me.chkException = New System.Windows.Forms.CheckBox
        Me.lblHead = New System.Windows.Forms.Label
        Me.grpBoxGraph = New System.Windows.Forms.GroupBox
        Me.chkDP = New System.Windows.Forms.CheckBox
        Me.chkMAP = New System.Windows.Forms.CheckBox
        Me.chkPulse = New System.Windows.Forms.CheckBox
        Me.chkDIA = New System.Windows.Forms.CheckBox
        Me.chkSYS = New System.Windows.Forms.CheckBox
        Me.tmrLookUp = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.tmrRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.tmrKill = New System.Windows.Forms.Timer(Me.components)
        Me.pnlLower.SuspendLayout()
        CType(Me.vasMeas2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vasMeas2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlUpper.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlControl.SuspendLayout()
        Me.grpAxis.SuspendLayout()
        Me.grpReject.SuspendLayout()
        Me.grpBoxGraph.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlLower
        '
        Me.pnlLower.AccessibleDescription = resources.GetString("pnlLower.AccessibleDescription")
        Me.pnlLower.AccessibleName = resources.GetString("pnlLower.AccessibleName")
        Me.pnlLower.Anchor = CType(resources.GetObject("pnlLower.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pnlLower.AutoScroll = CType(resources.GetObject("pnlLower.AutoScroll"), Boolean)
        Me.pnlLower.AutoScrollMargin = CType(resources.GetObject("pnlLower.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlLower.AutoScrollMinSize = CType(resources.GetObject("pnlLower.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlLower.BackgroundImage = CType(resources.GetObject("pnlLower.BackgroundImage"), System.Drawing.Image)
        Me.pnlLower.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLower.Controls.Add(Me.vasMeas2)
        Me.pnlLower.Dock = CType(resources.GetObject("pnlLower.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlLower.Enabled = CType(resources.GetObject("pnlLower.Enabled"), Boolean)
        Me.pnlLower.Font = CType(resources.GetObject("pnlLower.Font"), System.Drawing.Font)
        Me.pnlLower.ImeMode = CType(resources.GetObject("pnlLower.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlLower.Location = CType(resources.GetObject("pnlLower.Location"), System.Drawing.Point)
        Me.pnlLower.Name = "pnlLower"
        Me.pnlLower.RightToLeft = CType(resources.GetObject("pnlLower.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlLower.Size = CType(resources.GetObject("pnlLower.Size"), System.Drawing.Size)
        Me.pnlLower.TabIndex = CType(resources.GetObject("pnlLower.TabIndex"), Integer)
        Me.pnlLower.Text = resources.GetString("pnlLower.Text")
        Me.pnlLower.Visible = CType(resources.GetObject("pnlLower.Visible"), Boolean)
        '
        'vasMeas2
        '
        Me.vasMeas2.About = "2.5.1013.2002"
        Me.vasMeas2.AccessibleDescription = resources.GetString("vasMeas2.AccessibleDescription")
        Me.vasMeas2.AccessibleName = resources.GetString("vasMeas2.AccessibleName")
        Me.vasMeas2.Anchor = CType(resources.GetObject("vasMeas2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.vasMeas2.BackColor = System.Drawing.SystemColors.Control
        Me.vasMeas2.BackgroundImage = CType(resources.GetObject("vasMeas2.BackgroundImage"), System.Drawing.Image)
        Me.vasMeas2.Dock = CType(resources.GetObject("vasMeas2.Dock"), System.Windows.Forms.DockStyle)
        Me.vasMeas2.EditModeReplace = True
        Me.vasMeas2.Enabled = CType(resources.GetObject("vasMeas2.Enabled"), Boolean)
        Me.vasMeas2.Font = CType(resources.GetObject("vasMeas2.Font"), System.Drawing.Font)
        Me.vasMeas2.ImeMode = CType(resources.GetObject("vasMeas2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.vasMeas2.Location = CType(resources.GetObject("vasMeas2.Location"), System.Drawing.Point)
        Me.vasMeas2.Name = "vasMeas2"
        Me.vasMeas2.RightToLeft = CType(resources.GetObject("vasMeas2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.vasMeas2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.vasMeas2_Sheet1})
        Me.vasMeas2.Size = CType(resources.GetObject("vasMeas2.Size"), System.Drawing.Size)
        Me.vasMeas2.TabIndex = CType(resources.GetObject("vasMeas2.TabIndex"), Integer)
        Me.vasMeas2.Visible = CType(resources.GetObject("vasMeas2.Visible"), Boolean)
        '
        'vasMeas2_Sheet1
        '
        Me.vasMeas2_Sheet1.Reset()
        Me.vasMeas2_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.vasMeas2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.vasMeas2_Sheet1.ColumnCount = 12
        Me.vasMeas2_Sheet1.RowCount = 20
        Me.vasMeas2_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "SYS"
        Me.vasMeas2_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "DIA"
        Me.vasMeas2_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "MAP"
        Me.vasMeas2_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pulse"
        Me.vasMeas2_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "DP"
        Me.vasMeas2_Sheet1.ColumnHeader.Columns.Default.Resizable = False
        Me.vasMeas2_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.vasMeas2_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.vasMeas2_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.vasMeas2_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.vasMeas2_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.vasMeas2_Sheet1.ColumnHeader.Rows.Get(0).Height = 17.0!
        Me.vasMeas2_Sheet1.Columns.Default.Resizable = False
        Me.vasMeas2_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.vasMeas2_Sheet1.Columns.Default.Width = 64.0!
        TextCellType1.MaxLength = 60
        Me.vasMeas2_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.vasMeas2_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas2_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasMeas2_Sheet1.Columns.Get(0).Locked = True
        Me.vasMeas2_Sheet1.Columns.Get(0).Resizable = True
        Me.vasMeas2_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas2_Sheet1.Columns.Get(0).Width = 126.0!
        TextCellType2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType2.MaxLength = 60
        Me.vasMeas2_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.vasMeas2_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas2_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.vasMeas2_Sheet1.Columns.Get(1).Label = "SYS"
        Me.vasMeas2_Sheet1.Columns.Get(1).Locked = True
        Me.vasMeas2_Sheet1.Columns.Get(1).Resizable = True
        Me.vasMeas2_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas2_Sheet1.Columns.Get(1).Width = 44.0!
        TextCellType3.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType3.MaxLength = 60
        Me.vasMeas2_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.vasMeas2_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas2_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.vasMeas2_Sheet1.Columns.Get(2).Label = "DIA"
        Me.vasMeas2_Sheet1.Columns.Get(2).Locked = True
        Me.vasMeas2_Sheet1.Columns.Get(2).Resizable = True
        Me.vasMeas2_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas2_Sheet1.Columns.Get(2).Width = 44.0!
        TextCellType4.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType4.MaxLength = 60
        Me.vasMeas2_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.vasMeas2_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas2_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.vasMeas2_Sheet1.Columns.Get(3).Label = "MAP"
        Me.vasMeas2_Sheet1.Columns.Get(3).Locked = True
        Me.vasMeas2_Sheet1.Columns.Get(3).Resizable = True
        Me.vasMeas2_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas2_Sheet1.Columns.Get(3).Width = 44.0!
        TextCellType5.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType5.MaxLength = 60
        Me.vasMeas2_Sheet1.Columns.Get(4).CellType = TextCellType5
        Me.vasMeas2_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas2_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.vasMeas2_Sheet1.Columns.Get(4).Label = "Pulse"
        Me.vasMeas2_Sheet1.Columns.Get(4).Locked = True
        Me.vasMeas2_Sheet1.Columns.Get(4).Resizable = True
        Me.vasMeas2_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas2_Sheet1.Columns.Get(4).Width = 44.0!
        Me.vasMeas2_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas2_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.vasMeas2_Sheet1.Columns.Get(5).Label = "DP"
        Me.vasMeas2_Sheet1.Columns.Get(5).Locked = True
        Me.vasMeas2_Sheet1.Columns.Get(5).Resizable = True
        Me.vasMeas2_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas2_Sheet1.Columns.Get(5).Width = 54.0!
        TextCellType6.MaxLength = 60
        Me.vasMeas2_Sheet1.Columns.Get(6).CellType = TextCellType6
        Me.vasMeas2_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas2_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.vasMeas2_Sheet1.Columns.Get(6).Locked = True
        Me.vasMeas2_Sheet1.Columns.Get(6).Resizable = True
        Me.vasMeas2_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas2_Sheet1.Columns.Get(6).Width = 90.0!
        TextCellType7.MaxLength = 60
        Me.vasMeas2_Sheet1.Columns.Get(7).CellType = TextCellType7
        Me.vasMeas2_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas2_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.vasMeas2_Sheet1.Columns.Get(7).Locked = True
        Me.vasMeas2_Sheet1.Columns.Get(7).Resizable = True
        Me.vasMeas2_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas2_Sheet1.Columns.Get(7).Width = 90.0!
        Me.vasMeas2_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas2_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.vasMeas2_Sheet1.Columns.Get(8).Locked = True
        Me.vasMeas2_Sheet1.Columns.Get(8).Resizable = True
        Me.vasMeas2_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas2_Sheet1.Columns.Get(8).Width = 66.0!
        Me.vasMeas2_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.White
        Me.vasMeas2_Sheet1.Columns.Get(9).CellType = CheckBoxCellType1
        Me.vasMeas2_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas2_Sheet1.Columns.Get(9).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.vasMeas2_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasMeas2_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas2_Sheet1.Columns.Get(9).Width = 80.0!
        Me.vasMeas2_Sheet1.Columns.Get(10).CellType = TextCellType8
        Me.vasMeas2_Sheet1.Columns.Get(10).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas2_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.vasMeas2_Sheet1.Columns.Get(10).Resizable = True
        Me.vasMeas2_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas2_Sheet1.Columns.Get(10).Width = 160.0!
        Me.vasMeas2_Sheet1.Columns.Get(11).Visible = False
        TextCellType9.MaxLength = 60
        Me.vasMeas2_Sheet1.DefaultStyle.CellType = TextCellType9
        Me.vasMeas2_Sheet1.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.vasMeas2_Sheet1.DefaultStyle.Locked = False
        Me.vasMeas2_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.vasMeas2_Sheet1.FrozenColumnCount = 1
        Me.vasMeas2_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.vasMeas2_Sheet1.RowHeader.Columns.Get(0).Width = 39.0!
        Me.vasMeas2_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.vasMeas2_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.vasMeas2_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.vasMeas2_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.vasMeas2_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.vasMeas2_Sheet1.Rows.Default.Resizable = False
        Me.vasMeas2_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.vasMeas2_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.vasMeas2_Sheet1.SheetCornerStyle.Locked = False
        Me.vasMeas2_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        '  Restore default A1 reference style
        Me.vasMeas2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.vasMeas2.SetViewportLeftColumn(0, 0, 1)
        Me.vasMeas2.SetActiveViewport(0, 0, -1)
        '
        'spltData
        '
        Me.spltData.AccessibleDescription = resources.GetString("spltData.AccessibleDescription")
        Me.spltData.AccessibleName = resources.GetString("spltData.AccessibleName")
        Me.spltData.Anchor = CType(resources.GetObject("spltData.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.spltData.BackgroundImage = CType(resources.GetObject("spltData.BackgroundImage"), System.Drawing.Image)
        Me.spltData.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.spltData.Dock = CType(resources.GetObject("spltData.Dock"), System.Windows.Forms.DockStyle)
        Me.spltData.Enabled = CType(resources.GetObject("spltData.Enabled"), Boolean)
        Me.spltData.Font = CType(resources.GetObject("spltData.Font"), System.Drawing.Font)
        Me.spltData.ImeMode = CType(resources.GetObject("spltData.ImeMode"), System.Windows.Forms.ImeMode)
        Me.spltData.Location = CType(resources.GetObject("spltData.Location"), System.Drawing.Point)
        Me.spltData.MinExtra = CType(resources.GetObject("spltData.MinExtra"), Integer)
        Me.spltData.MinSize = CType(resources.GetObject("spltData.MinSize"), Integer)
        Me.spltData.Name = "spltData"
        Me.spltData.RightToLeft = CType(resources.GetObject("spltData.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.spltData.Size = CType(resources.GetObject("spltData.Size"), System.Drawing.Size)
        Me.spltData.TabIndex = CType(resources.GetObject("spltData.TabIndex"), Integer)
        Me.spltData.TabStop = False
        Me.spltData.Visible = CType(resources.GetObject("spltData.Visible"), Boolean)
        '
        'pnlUpper
        '
        Me.pnlUpper.AccessibleDescription = resources.GetString("pnlUpper.AccessibleDescription")
        Me.pnlUpper.AccessibleName = resources.GetString("pnlUpper.AccessibleName")
        Me.pnlUpper.Anchor = CType(resources.GetObject("pnlUpper.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pnlUpper.AutoScroll = CType(resources.GetObject("pnlUpper.AutoScroll"), Boolean)
        Me.pnlUpper.AutoScrollMargin = CType(resources.GetObject("pnlUpper.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlUpper.AutoScrollMinSize = CType(resources.GetObject("pnlUpper.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlUpper.BackgroundImage = CType(resources.GetObject("pnlUpper.BackgroundImage"), System.Drawing.Image)
        Me.pnlUpper.Controls.Add(Me.pnlMain)
        Me.pnlUpper.Controls.Add(Me.pnlControl)
        Me.pnlUpper.Dock = CType(resources.GetObject("pnlUpper.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlUpper.Enabled = CType(resources.GetObject("pnlUpper.Enabled"), Boolean)
        Me.pnlUpper.Font = CType(resources.GetObject("pnlUpper.Font"), System.Drawing.Font)
        Me.pnlUpper.ImeMode = CType(resources.GetObject("pnlUpper.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlUpper.Location = CType(resources.GetObject("pnlUpper.Location"), System.Drawing.Point)
        Me.pnlUpper.Name = "pnlUpper"
        Me.pnlUpper.RightToLeft = CType(resources.GetObject("pnlUpper.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlUpper.Size = CType(resources.GetObject("pnlUpper.Size"), System.Drawing.Size)
        Me.pnlUpper.TabIndex = CType(resources.GetObject("pnlUpper.TabIndex"), Integer)
        Me.pnlUpper.Text = resources.GetString("pnlUpper.Text")
        Me.pnlUpper.Visible = CType(resources.GetObject("pnlUpper.Visible"), Boolean)
        '
        'pnlMain
        '
        Me.pnlMain.AccessibleDescription = resources.GetString("pnlMain.AccessibleDescription")
        Me.pnlMain.AccessibleName = resources.GetString("pnlMain.AccessibleName")
        Me.pnlMain.Anchor = CType(resources.GetObject("pnlMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.AutoScroll = CType(resources.GetObject("pnlMain.AutoScroll"), Boolean)
        Me.pnlMain.AutoScrollMargin = CType(resources.GetObject("pnlMain.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlMain.AutoScrollMinSize = CType(resources.GetObject("pnlMain.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlMain.BackgroundImage = CType(resources.GetObject("pnlMain.BackgroundImage"), System.Drawing.Image)
        Me.pnlMain.Controls.Add(Me.CrystalReportViewer1)
        Me.pnlMain.Controls.Add(Me.lblGraphVal)
        Me.pnlMain.Controls.Add(Me.picGraph)
        Me.pnlMain.Controls.Add(Me.HScrollBar1)
        Me.pnlMain.Controls.Add(Me.spltGraph)
        Me.pnlMain.Controls.Add(Me.tlbMain)
        Me.pnlMain.Dock = CType(resources.GetObject("pnlMain.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlMain.Enabled = CType(resources.GetObject("pnlMain.Enabled"), Boolean)
        Me.pnlMain.Font = CType(resources.GetObject("pnlMain.Font"), System.Drawing.Font)
        Me.pnlMain.ImeMode = CType(resources.GetObject("pnlMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlMain.Location = CType(resources.GetObject("pnlMain.Location"), System.Drawing.Point)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.RightToLeft = CType(resources.GetObject("pnlMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlMain.Size = CType(resources.GetObject("pnlMain.Size"), System.Drawing.Size)
        Me.pnlMain.TabIndex = CType(resources.GetObject("pnlMain.TabIndex"), Integer)
        Me.pnlMain.Text = resources.GetString("pnlMain.Text")
        Me.pnlMain.Visible = CType(resources.GetObject("pnlMain.Visible"), Boolean)
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.AccessibleDescription = resources.GetString("CrystalReportViewer1.AccessibleDescription")
        Me.CrystalReportViewer1.AccessibleName = resources.GetString("CrystalReportViewer1.AccessibleName")
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.Anchor = CType(resources.GetObject("CrystalReportViewer1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CrystalReportViewer1.AutoScroll = CType(resources.GetObject("CrystalReportViewer1.AutoScroll"), Boolean)
        Me.CrystalReportViewer1.AutoScrollMargin = CType(resources.GetObject("CrystalReportViewer1.AutoScrollMargin"), System.Drawing.Size)
        Me.CrystalReportViewer1.AutoScrollMinSize = CType(resources.GetObject("CrystalReportViewer1.AutoScrollMinSize"), System.Drawing.Size)
        Me.CrystalReportViewer1.BackgroundImage = CType(resources.GetObject("CrystalReportViewer1.BackgroundImage"), System.Drawing.Image)
        Me.CrystalReportViewer1.DisplayBackgroundEdge = CType(resources.GetObject("CrystalReportViewer1.DisplayBackgroundEdge"), Boolean)
        Me.CrystalReportViewer1.DisplayGroupTree = CType(resources.GetObject("CrystalReportViewer1.DisplayGroupTree"), Boolean)
        Me.CrystalReportViewer1.DisplayToolbar = CType(resources.GetObject("CrystalReportViewer1.DisplayToolbar"), Boolean)
        Me.CrystalReportViewer1.Dock = CType(resources.GetObject("CrystalReportViewer1.Dock"), System.Windows.Forms.DockStyle)
        Me.CrystalReportViewer1.Enabled = CType(resources.GetObject("CrystalReportViewer1.Enabled"), Boolean)
        Me.CrystalReportViewer1.EnableDrillDown = CType(resources.GetObject("CrystalReportViewer1.EnableDrillDown"), Boolean)
        Me.CrystalReportViewer1.Font = CType(resources.GetObject("CrystalReportViewer1.Font"), System.Drawing.Font)
        Me.CrystalReportViewer1.ImeMode = CType(resources.GetObject("CrystalReportViewer1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CrystalReportViewer1.Location = CType(resources.GetObject("CrystalReportViewer1.Location"), System.Drawing.Point)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.ReportSource = Nothing
        Me.CrystalReportViewer1.RightToLeft = CType(resources.GetObject("CrystalReportViewer1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CrystalReportViewer1.ShowCloseButton = CType(resources.GetObject("CrystalReportViewer1.ShowCloseButton"), Boolean)
        Me.CrystalReportViewer1.ShowExportButton = CType(resources.GetObject("CrystalReportViewer1.ShowExportButton"), Boolean)
        Me.CrystalReportViewer1.ShowGotoPageButton = CType(resources.GetObject("CrystalReportViewer1.ShowGotoPageButton"), Boolean)
        Me.CrystalReportViewer1.ShowGroupTreeButton = CType(resources.GetObject("CrystalReportViewer1.ShowGroupTreeButton"), Boolean)
        Me.CrystalReportViewer1.ShowPageNavigateButtons = CType(resources.GetObject("CrystalReportViewer1.ShowPageNavigateButtons"), Boolean)
        Me.CrystalReportViewer1.ShowPrintButton = CType(resources.GetObject("CrystalReportViewer1.ShowPrintButton"), Boolean)
        Me.CrystalReportViewer1.ShowRefreshButton = CType(resources.GetObject("CrystalReportViewer1.ShowRefreshButton"), Boolean)
        Me.CrystalReportViewer1.ShowTextSearchButton = CType(resources.GetObject("CrystalReportViewer1.ShowTextSearchButton"), Boolean)
        Me.CrystalReportViewer1.ShowZoomButton = CType(resources.GetObject("CrystalReportViewer1.ShowZoomButton"), Boolean)
        Me.CrystalReportViewer1.Size = CType(resources.GetObject("CrystalReportViewer1.Size"), System.Drawing.Size)
        Me.CrystalReportViewer1.TabIndex = CType(resources.GetObject("CrystalReportViewer1.TabIndex"), Integer)
        Me.CrystalReportViewer1.Visible = CType(resources.GetObject("CrystalReportViewer1.Visible"), Boolean)
        '
        'lblGraphVal
        '
        Me.lblGraphVal.AccessibleDescription = resources.GetString("lblGraphVal.AccessibleDescription")
        Me.lblGraphVal.AccessibleName = resources.GetString("lblGraphVal.AccessibleName")
        Me.lblGraphVal.Anchor = CType(resources.GetObject("lblGraphVal.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblGraphVal.AutoSize = CType(resources.GetObject("lblGraphVal.AutoSize"), Boolean)
        Me.lblGraphVal.BackColor = System.Drawing.Color.White
        Me.lblGraphVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGraphVal.Dock = CType(resources.GetObject("lblGraphVal.Dock"), System.Windows.Forms.DockStyle)
        Me.lblGraphVal.Enabled = CType(resources.GetObject("lblGraphVal.Enabled"), Boolean)
        Me.lblGraphVal.Font = CType(resources.GetObject("lblGraphVal.Font"), System.Drawing.Font)
        Me.lblGraphVal.Image = CType(resources.GetObject("lblGraphVal.Image"), System.Drawing.Image)
        Me.lblGraphVal.ImageAlign = CType(resources.GetObject("lblGraphVal.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblGraphVal.ImageIndex = CType(resources.GetObject("lblGraphVal.ImageIndex"), Integer)
        Me.lblGraphVal.ImeMode = CType(resources.GetObject("lblGraphVal.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblGraphVal.Location = CType(resources.GetObject("lblGraphVal.Location"), System.Drawing.Point)
        Me.lblGraphVal.Name = "lblGraphVal"
        Me.lblGraphVal.RightToLeft = CType(resources.GetObject("lblGraphVal.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblGraphVal.Size = CType(resources.GetObject("lblGraphVal.Size"), System.Drawing.Size)
        Me.lblGraphVal.TabIndex = CType(resources.GetObject("lblGraphVal.TabIndex"), Integer)
        Me.lblGraphVal.Text = resources.GetString("lblGraphVal.Text")
        Me.lblGraphVal.TextAlign = CType(resources.GetObject("lblGraphVal.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblGraphVal.Visible = CType(resources.GetObject("lblGraphVal.Visible"), Boolean)
        '
        'picGraph
        '
        Me.picGraph.AccessibleDescription = resources.GetString("picGraph.AccessibleDescription")
        Me.picGraph.AccessibleName = resources.GetString("picGraph.AccessibleName")
        Me.picGraph.Anchor = CType(resources.GetObject("picGraph.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picGraph.BackColor = System.Drawing.Color.White
        Me.picGraph.BackgroundImage = CType(resources.GetObject("picGraph.BackgroundImage"), System.Drawing.Image)
        Me.picGraph.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picGraph.Dock = CType(resources.GetObject("picGraph.Dock"), System.Windows.Forms.DockStyle)
        Me.picGraph.Enabled = CType(resources.GetObject("picGraph.Enabled"), Boolean)
        Me.picGraph.Font = CType(resources.GetObject("picGraph.Font"), System.Drawing.Font)
        Me.picGraph.Image = CType(resources.GetObject("picGraph.Image"), System.Drawing.Image)
        Me.picGraph.ImeMode = CType(resources.GetObject("picGraph.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picGraph.Location = CType(resources.GetObject("picGraph.Location"), System.Drawing.Point)
        Me.picGraph.Name = "picGraph"
        Me.picGraph.RightToLeft = CType(resources.GetObject("picGraph.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picGraph.Size = CType(resources.GetObject("picGraph.Size"), System.Drawing.Size)
        Me.picGraph.SizeMode = CType(resources.GetObject("picGraph.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picGraph.TabIndex = CType(resources.GetObject("picGraph.TabIndex"), Integer)
        Me.picGraph.TabStop = False
        Me.picGraph.Text = resources.GetString("picGraph.Text")
        Me.picGraph.Visible = CType(resources.GetObject("picGraph.Visible"), Boolean)
        '
        'HScrollBar1
        '
        Me.HScrollBar1.AccessibleDescription = resources.GetString("HScrollBar1.AccessibleDescription")
        Me.HScrollBar1.AccessibleName = resources.GetString("HScrollBar1.AccessibleName")
        Me.HScrollBar1.Anchor = CType(resources.GetObject("HScrollBar1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.HScrollBar1.BackgroundImage = CType(resources.GetObject("HScrollBar1.BackgroundImage"), System.Drawing.Image)
        Me.HScrollBar1.Dock = CType(resources.GetObject("HScrollBar1.Dock"), System.Windows.Forms.DockStyle)
        Me.HScrollBar1.Enabled = CType(resources.GetObject("HScrollBar1.Enabled"), Boolean)
        Me.HScrollBar1.Font = CType(resources.GetObject("HScrollBar1.Font"), System.Drawing.Font)
        Me.HScrollBar1.ImeMode = CType(resources.GetObject("HScrollBar1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.HScrollBar1.LargeChange = 1
        Me.HScrollBar1.Location = CType(resources.GetObject("HScrollBar1.Location"), System.Drawing.Point)
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.RightToLeft = CType(resources.GetObject("HScrollBar1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HScrollBar1.Size = CType(resources.GetObject("HScrollBar1.Size"), System.Drawing.Size)
        Me.HScrollBar1.TabIndex = CType(resources.GetObject("HScrollBar1.TabIndex"), Integer)
        Me.HScrollBar1.Visible = CType(resources.GetObject("HScrollBar1.Visible"), Boolean)
        '
        'spltGraph
        '
        Me.spltGraph.AccessibleDescription = resources.GetString("spltGraph.AccessibleDescription")
        Me.spltGraph.AccessibleName = resources.GetString("spltGraph.AccessibleName")
        Me.spltGraph.Anchor = CType(resources.GetObject("spltGraph.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.spltGraph.BackgroundImage = CType(resources.GetObject("spltGraph.BackgroundImage"), System.Drawing.Image)
        Me.spltGraph.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.spltGraph.Dock = CType(resources.GetObject("spltGraph.Dock"), System.Windows.Forms.DockStyle)
        Me.spltGraph.Enabled = CType(resources.GetObject("spltGraph.Enabled"), Boolean)
        Me.spltGraph.Font = CType(resources.GetObject("spltGraph.Font"), System.Drawing.Font)
        Me.spltGraph.ImeMode = CType(resources.GetObject("spltGraph.ImeMode"), System.Windows.Forms.ImeMode)
        Me.spltGraph.Location = CType(resources.GetObject("spltGraph.Location"), System.Drawing.Point)
        Me.spltGraph.MinExtra = CType(resources.GetObject("spltGraph.MinExtra"), Integer)
        Me.spltGraph.MinSize = CType(resources.GetObject("spltGraph.MinSize"), Integer)
        Me.spltGraph.Name = "spltGraph"
        Me.spltGraph.RightToLeft = CType(resources.GetObject("spltGraph.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.spltGraph.Size = CType(resources.GetObject("spltGraph.Size"), System.Drawing.Size)
        Me.spltGraph.TabIndex = CType(resources.GetObject("spltGraph.TabIndex"), Integer)
        Me.spltGraph.TabStop = False
        Me.spltGraph.Visible = CType(resources.GetObject("spltGraph.Visible"), Boolean)
        '
        'tlbMain
        '
        Me.tlbMain.AccessibleDescription = resources.GetString("tlbMain.AccessibleDescription")
        Me.tlbMain.AccessibleName = resources.GetString("tlbMain.AccessibleName")
        Me.tlbMain.Anchor = CType(resources.GetObject("tlbMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tlbMain.Appearance = CType(resources.GetObject("tlbMain.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.tlbMain.AutoSize = CType(resources.GetObject("tlbMain.AutoSize"), Boolean)
        Me.tlbMain.BackgroundImage = CType(resources.GetObject("tlbMain.BackgroundImage"), System.Drawing.Image)
        Me.tlbMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlbBtnGraph0, Me.tlbBtnGraph1, Me.tlbBtnGraph2, Me.tlbBtnGraph3, Me.tlbBtnGraph4, Me.tlbBtnGraph5, Me.tlbBtnGraph6, Me.tlbBtnGraph7, Me.tlbBtnGraph8, Me.tlbBtnGraph9, Me.tlbBtnGraph10, Me.tlbBtnGraph11, Me.tlbBtnGraph12, Me.tlbBtnGraph13, Me.tlbBtnGraph14, Me.tlbBtnGraph15, Me.tlbBtnGraph16, Me.tlbBtnGraph17, Me.tlbBtnGraph18})
        Me.tlbMain.ButtonSize = CType(resources.GetObject("tlbMain.ButtonSize"), System.Drawing.Size)
        Me.tlbMain.Dock = CType(resources.GetObject("tlbMain.Dock"), System.Windows.Forms.DockStyle)
        Me.tlbMain.DropDownArrows = CType(resources.GetObject("tlbMain.DropDownArrows"), Boolean)
        Me.tlbMain.Enabled = CType(resources.GetObject("tlbMain.Enabled"), Boolean)
        Me.tlbMain.Font = CType(resources.GetObject("tlbMain.Font"), System.Drawing.Font)
        Me.tlbMain.ImageList = Me.imgLstMain
        Me.tlbMain.ImeMode = CType(resources.GetObject("tlbMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tlbMain.Location = CType(resources.GetObject("tlbMain.Location"), System.Drawing.Point)
        Me.tlbMain.Name = "tlbMain"
        Me.tlbMain.RightToLeft = CType(resources.GetObject("tlbMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tlbMain.ShowToolTips = CType(resources.GetObject("tlbMain.ShowToolTips"), Boolean)
        Me.tlbMain.Size = CType(resources.GetObject("tlbMain.Size"), System.Drawing.Size)
        Me.tlbMain.TabIndex = CType(resources.GetObject("tlbMain.TabIndex"), Integer)
        Me.tlbMain.TextAlign = CType(resources.GetObject("tlbMain.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.tlbMain.Visible = CType(resources.GetObject("tlbMain.Visible"), Boolean)
        Me.tlbMain.Wrappable = CType(resources.GetObject("tlbMain.Wrappable"), Boolean)
        '
        'tlbBtnGraph0
        '
        Me.tlbBtnGraph0.Enabled = CType(resources.GetObject("tlbBtnGraph0.Enabled"), Boolean)
        Me.tlbBtnGraph0.ImageIndex = CType(resources.GetObject("tlbBtnGraph0.ImageIndex"), Integer)
        Me.tlbBtnGraph0.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnGraph0.Text = resources.GetString("tlbBtnGraph0.Text")
        Me.tlbBtnGraph0.ToolTipText = resources.GetString("tlbBtnGraph0.ToolTipText")
        Me.tlbBtnGraph0.Visible = CType(resources.GetObject("tlbBtnGraph0.Visible"), Boolean)
        '
        'tlbBtnGraph1
        '
        Me.tlbBtnGraph1.Enabled = CType(resources.GetObject("tlbBtnGraph1.Enabled"), Boolean)
        Me.tlbBtnGraph1.ImageIndex = CType(resources.GetObject("tlbBtnGraph1.ImageIndex"), Integer)
        Me.tlbBtnGraph1.Text = resources.GetString("tlbBtnGraph1.Text")
        Me.tlbBtnGraph1.ToolTipText = resources.GetString("tlbBtnGraph1.ToolTipText")
        Me.tlbBtnGraph1.Visible = CType(resources.GetObject("tlbBtnGraph1.Visible"), Boolean)
        '
        'tlbBtnGraph2
        '
        Me.tlbBtnGraph2.Enabled = CType(resources.GetObject("tlbBtnGraph2.Enabled"), Boolean)
        Me.tlbBtnGraph2.ImageIndex = CType(resources.GetObject("tlbBtnGraph2.ImageIndex"), Integer)
        Me.tlbBtnGraph2.Text = resources.GetString("tlbBtnGraph2.Text")
        Me.tlbBtnGraph2.ToolTipText = resources.GetString("tlbBtnGraph2.ToolTipText")
        Me.tlbBtnGraph2.Visible = CType(resources.GetObject("tlbBtnGraph2.Visible"), Boolean)
        '
        'tlbBtnGraph3
        '
        Me.tlbBtnGraph3.Enabled = CType(resources.GetObject("tlbBtnGraph3.Enabled"), Boolean)
        Me.tlbBtnGraph3.ImageIndex = CType(resources.GetObject("tlbBtnGraph3.ImageIndex"), Integer)
        Me.tlbBtnGraph3.Text = resources.GetString("tlbBtnGraph3.Text")
        Me.tlbBtnGraph3.ToolTipText = resources.GetString("tlbBtnGraph3.ToolTipText")
        Me.tlbBtnGraph3.Visible = CType(resources.GetObject("tlbBtnGraph3.Visible"), Boolean)
        '
        'tlbBtnGraph4
        '
        Me.tlbBtnGraph4.Enabled = CType(resources.GetObject("tlbBtnGraph4.Enabled"), Boolean)
        Me.tlbBtnGraph4.ImageIndex = CType(resources.GetObject("tlbBtnGraph4.ImageIndex"), Integer)
        Me.tlbBtnGraph4.Text = resources.GetString("tlbBtnGraph4.Text")
        Me.tlbBtnGraph4.ToolTipText = resources.GetString("tlbBtnGraph4.ToolTipText")
        Me.tlbBtnGraph4.Visible = CType(resources.GetObject("tlbBtnGraph4.Visible"), Boolean)
        '
        'tlbBtnGraph5
        '
        Me.tlbBtnGraph5.Enabled = CType(resources.GetObject("tlbBtnGraph5.Enabled"), Boolean)
        Me.tlbBtnGraph5.ImageIndex = CType(resources.GetObject("tlbBtnGraph5.ImageIndex"), Integer)
        Me.tlbBtnGraph5.Text = resources.GetString("tlbBtnGraph5.Text")
        Me.tlbBtnGraph5.ToolTipText = resources.GetString("tlbBtnGraph5.ToolTipText")
        Me.tlbBtnGraph5.Visible = CType(resources.GetObject("tlbBtnGraph5.Visible"), Boolean)
        '
        'tlbBtnGraph6
        '
        Me.tlbBtnGraph6.Enabled = CType(resources.GetObject("tlbBtnGraph6.Enabled"), Boolean)
        Me.tlbBtnGraph6.ImageIndex = CType(resources.GetObject("tlbBtnGraph6.ImageIndex"), Integer)
        Me.tlbBtnGraph6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnGraph6.Text = resources.GetString("tlbBtnGraph6.Text")
        Me.tlbBtnGraph6.ToolTipText = resources.GetString("tlbBtnGraph6.ToolTipText")
        Me.tlbBtnGraph6.Visible = CType(resources.GetObject("tlbBtnGraph6.Visible"), Boolean)
        '
        'tlbBtnGraph7
        '
        Me.tlbBtnGraph7.Enabled = CType(resources.GetObject("tlbBtnGraph7.Enabled"), Boolean)
        Me.tlbBtnGraph7.ImageIndex = CType(resources.GetObject("tlbBtnGraph7.ImageIndex"), Integer)
        Me.tlbBtnGraph7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnGraph7.Text = resources.GetString("tlbBtnGraph7.Text")
        Me.tlbBtnGraph7.ToolTipText = resources.GetString("tlbBtnGraph7.ToolTipText")
        Me.tlbBtnGraph7.Visible = CType(resources.GetObject("tlbBtnGraph7.Visible"), Boolean)
        '
        'tlbBtnGraph8
        '
        Me.tlbBtnGraph8.Enabled = CType(resources.GetObject("tlbBtnGraph8.Enabled"), Boolean)
        Me.tlbBtnGraph8.ImageIndex = CType(resources.GetObject("tlbBtnGraph8.ImageIndex"), Integer)
        Me.tlbBtnGraph8.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnGraph8.Text = resources.GetString("tlbBtnGraph8.Text")
        Me.tlbBtnGraph8.ToolTipText = resources.GetString("tlbBtnGraph8.ToolTipText")
        Me.tlbBtnGraph8.Visible = CType(resources.GetObject("tlbBtnGraph8.Visible"), Boolean)
        '
        'tlbBtnGraph9
        '
        Me.tlbBtnGraph9.Enabled = CType(resources.GetObject("tlbBtnGraph9.Enabled"), Boolean)
        Me.tlbBtnGraph9.ImageIndex = CType(resources.GetObject("tlbBtnGraph9.ImageIndex"), Integer)
        Me.tlbBtnGraph9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnGraph9.Text = resources.GetString("tlbBtnGraph9.Text")
        Me.tlbBtnGraph9.ToolTipText = resources.GetString("tlbBtnGraph9.ToolTipText")
        Me.tlbBtnGraph9.Visible = CType(resources.GetObject("tlbBtnGraph9.Visible"), Boolean)
        '
        'tlbBtnGraph10
        '
        Me.tlbBtnGraph10.Enabled = CType(resources.GetObject("tlbBtnGraph10.Enabled"), Boolean)
        Me.tlbBtnGraph10.ImageIndex = CType(resources.GetObject("tlbBtnGraph10.ImageIndex"), Integer)
        Me.tlbBtnGraph10.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnGraph10.Text = resources.GetString("tlbBtnGraph10.Text")
        Me.tlbBtnGraph10.ToolTipText = resources.GetString("tlbBtnGraph10.ToolTipText")
        Me.tlbBtnGraph10.Visible = CType(resources.GetObject("tlbBtnGraph10.Visible"), Boolean)
        '
        'tlbBtnGraph11
        '
        Me.tlbBtnGraph11.Enabled = CType(resources.GetObject("tlbBtnGraph11.Enabled"), Boolean)
        Me.tlbBtnGraph11.ImageIndex = CType(resources.GetObject("tlbBtnGraph11.ImageIndex"), Integer)
        Me.tlbBtnGraph11.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnGraph11.Text = resources.GetString("tlbBtnGraph11.Text")
        Me.tlbBtnGraph11.ToolTipText = resources.GetString("tlbBtnGraph11.ToolTipText")
        Me.tlbBtnGraph11.Visible = CType(resources.GetObject("tlbBtnGraph11.Visible"), Boolean)
        '
        'tlbBtnGraph12
        '
        Me.tlbBtnGraph12.Enabled = CType(resources.GetObject("tlbBtnGraph12.Enabled"), Boolean)
        Me.tlbBtnGraph12.ImageIndex = CType(resources.GetObject("tlbBtnGraph12.ImageIndex"), Integer)
        Me.tlbBtnGraph12.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnGraph12.Text = resources.GetString("tlbBtnGraph12.Text")
        Me.tlbBtnGraph12.ToolTipText = resources.GetString("tlbBtnGraph12.ToolTipText")
        Me.tlbBtnGraph12.Visible = CType(resources.GetObject("tlbBtnGraph12.Visible"), Boolean)
        '
        'tlbBtnGraph13
        '
        Me.tlbBtnGraph13.Enabled = CType(resources.GetObject("tlbBtnGraph13.Enabled"), Boolean)
        Me.tlbBtnGraph13.ImageIndex = CType(resources.GetObject("tlbBtnGraph13.ImageIndex"), Integer)
        Me.tlbBtnGraph13.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnGraph13.Text = resources.GetString("tlbBtnGraph13.Text")
        Me.tlbBtnGraph13.ToolTipText = resources.GetString("tlbBtnGraph13.ToolTipText")
        Me.tlbBtnGraph13.Visible = CType(resources.GetObject("tlbBtnGraph13.Visible"), Boolean)
        '
        'tlbBtnGraph14
        '
        Me.tlbBtnGraph14.Enabled = CType(resources.GetObject("tlbBtnGraph14.Enabled"), Boolean)
        Me.tlbBtnGraph14.ImageIndex = CType(resources.GetObject("tlbBtnGraph14.ImageIndex"), Integer)
        Me.tlbBtnGraph14.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnGraph14.Text = resources.GetString("tlbBtnGraph14.Text")
        Me.tlbBtnGraph14.ToolTipText = resources.GetString("tlbBtnGraph14.ToolTipText")
        Me.tlbBtnGraph14.Visible = CType(resources.GetObject("tlbBtnGraph14.Visible"), Boolean)
        '
        'tlbBtnGraph15
        '
        Me.tlbBtnGraph15.Enabled = CType(resources.GetObject("tlbBtnGraph15.Enabled"), Boolean)
        Me.tlbBtnGraph15.ImageIndex = CType(resources.GetObject("tlbBtnGraph15.ImageIndex"), Integer)
        Me.tlbBtnGraph15.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnGraph15.Text = resources.GetString("tlbBtnGraph15.Text")
        Me.tlbBtnGraph15.ToolTipText = resources.GetString("tlbBtnGraph15.ToolTipText")
        Me.tlbBtnGraph15.Visible = CType(resources.GetObject("tlbBtnGraph15.Visible"), Boolean)
        '
        'tlbBtnGraph16
        '
        Me.tlbBtnGraph16.Enabled = CType(resources.GetObject("tlbBtnGraph16.Enabled"), Boolean)
        Me.tlbBtnGraph16.ImageIndex = CType(resources.GetObject("tlbBtnGraph16.ImageIndex"), Integer)
        Me.tlbBtnGraph16.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnGraph16.Text = resources.GetString("tlbBtnGraph16.Text")
        Me.tlbBtnGraph16.ToolTipText = resources.GetString("tlbBtnGraph16.ToolTipText")
        Me.tlbBtnGraph16.Visible = CType(resources.GetObject("tlbBtnGraph16.Visible"), Boolean)
        '
        'tlbBtnGraph17
        '
        Me.tlbBtnGraph17.Enabled = CType(resources.GetObject("tlbBtnGraph17.Enabled"), Boolean)
        Me.tlbBtnGraph17.ImageIndex = CType(resources.GetObject("tlbBtnGraph17.ImageIndex"), Integer)
        Me.tlbBtnGraph17.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnGraph17.Text = resources.GetString("tlbBtnGraph17.Text")
        Me.tlbBtnGraph17.ToolTipText = resources.GetString("tlbBtnGraph17.ToolTipText")
        Me.tlbBtnGraph17.Visible = CType(resources.GetObject("tlbBtnGraph17.Visible"), Boolean)
        '
        'tlbBtnGraph18
        '
        Me.tlbBtnGraph18.Enabled = CType(resources.GetObject("tlbBtnGraph18.Enabled"), Boolean)
        Me.tlbBtnGraph18.ImageIndex = CType(resources.GetObject("tlbBtnGraph18.ImageIndex"), Integer)
        Me.tlbBtnGraph18.Text = resources.GetString("tlbBtnGraph18.Text")
        Me.tlbBtnGraph18.ToolTipText = resources.GetString("tlbBtnGraph18.ToolTipText")
        Me.tlbBtnGraph18.Visible = CType(resources.GetObject("tlbBtnGraph18.Visible"), Boolean)
        '
        'imgLstMain
        '
        Me.imgLstMain.ImageSize = CType(resources.GetObject("imgLstMain.ImageSize"), System.Drawing.Size)
        Me.imgLstMain.ImageStream = CType(resources.GetObject("imgLstMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstMain.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlControl
        '
        Me.pnlControl.AccessibleDescription = resources.GetString("pnlControl.AccessibleDescription")
        Me.pnlControl.AccessibleName = resources.GetString("pnlControl.AccessibleName")
        Me.pnlControl.Anchor = CType(resources.GetObject("pnlControl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pnlControl.AutoScroll = CType(resources.GetObject("pnlControl.AutoScroll"), Boolean)
        Me.pnlControl.AutoScrollMargin = CType(resources.GetObject("pnlControl.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlControl.AutoScrollMinSize = CType(resources.GetObject("pnlControl.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlControl.BackColor = System.Drawing.SystemColors.Control
        Me.pnlControl.BackgroundImage = CType(resources.GetObject("pnlControl.BackgroundImage"), System.Drawing.Image)
        Me.pnlControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControl.Controls.Add(Me.grpAxis)
        Me.pnlControl.Controls.Add(Me.grpReject)
        Me.pnlControl.Controls.Add(Me.lblHead)
        Me.pnlControl.Controls.Add(Me.grpBoxGraph)
        Me.pnlControl.Dock = CType(resources.GetObject("pnlControl.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlControl.Enabled = CType(resources.GetObject("pnlControl.Enabled"), Boolean)
        Me.pnlControl.Font = CType(resources.GetObject("pnlControl.Font"), System.Drawing.Font)
        Me.pnlControl.ImeMode = CType(resources.GetObject("pnlControl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlControl.Location = CType(resources.GetObject("pnlControl.Location"), System.Drawing.Point)
        Me.pnlControl.Name = "pnlControl"
        Me.pnlControl.RightToLeft = CType(resources.GetObject("pnlControl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlControl.Size = CType(resources.GetObject("pnlControl.Size"), System.Drawing.Size)
        Me.pnlControl.TabIndex = CType(resources.GetObject("pnlControl.TabIndex"), Integer)
        Me.pnlControl.Text = resources.GetString("pnlControl.Text")
        Me.pnlControl.Visible = CType(resources.GetObject("pnlControl.Visible"), Boolean)
        '
        'grpAxis
        '
        Me.grpAxis.AccessibleDescription = resources.GetString("grpAxis.AccessibleDescription")
        Me.grpAxis.AccessibleName = resources.GetString("grpAxis.AccessibleName")
        Me.grpAxis.Anchor = CType(resources.GetObject("grpAxis.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpAxis.BackgroundImage = CType(resources.GetObject("grpAxis.BackgroundImage"), System.Drawing.Image)
        Me.grpAxis.Controls.Add(Me.cmbY1H)
        Me.grpAxis.Controls.Add(Me.btnReset)
        Me.grpAxis.Controls.Add(Me.Label6)
        Me.grpAxis.Controls.Add(Me.cmbY2H)
        Me.grpAxis.Controls.Add(Me.Label7)
        Me.grpAxis.Controls.Add(Me.cmbY2L)
        Me.grpAxis.Controls.Add(Me.Label5)
        Me.grpAxis.Controls.Add(Me.cmbX1)
        Me.grpAxis.Controls.Add(Me.lblY1L)
        Me.grpAxis.Controls.Add(Me.lblX1L)
        Me.grpAxis.Controls.Add(Me.cmbY1L)
        Me.grpAxis.Dock = CType(resources.GetObject("grpAxis.Dock"), System.Windows.Forms.DockStyle)
        Me.grpAxis.Enabled = CType(resources.GetObject("grpAxis.Enabled"), Boolean)
        Me.grpAxis.Font = CType(resources.GetObject("grpAxis.Font"), System.Drawing.Font)
        Me.grpAxis.ImeMode = CType(resources.GetObject("grpAxis.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpAxis.Location = CType(resources.GetObject("grpAxis.Location"), System.Drawing.Point)
        Me.grpAxis.Name = "grpAxis"
        Me.grpAxis.RightToLeft = CType(resources.GetObject("grpAxis.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpAxis.Size = CType(resources.GetObject("grpAxis.Size"), System.Drawing.Size)
        Me.grpAxis.TabIndex = CType(resources.GetObject("grpAxis.TabIndex"), Integer)
        Me.grpAxis.TabStop = False
        Me.grpAxis.Text = resources.GetString("grpAxis.Text")
        Me.grpAxis.Visible = CType(resources.GetObject("grpAxis.Visible"), Boolean)
        '
        'cmbY1H
        '
        Me.cmbY1H.AccessibleDescription = resources.GetString("cmbY1H.AccessibleDescription")
        Me.cmbY1H.AccessibleName = resources.GetString("cmbY1H.AccessibleName")
        Me.cmbY1H.Anchor = CType(resources.GetObject("cmbY1H.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbY1H.BackgroundImage = CType(resources.GetObject("cmbY1H.BackgroundImage"), System.Drawing.Image)
        Me.cmbY1H.Dock = CType(resources.GetObject("cmbY1H.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbY1H.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbY1H.Enabled = CType(resources.GetObject("cmbY1H.Enabled"), Boolean)
        Me.cmbY1H.Font = CType(resources.GetObject("cmbY1H.Font"), System.Drawing.Font)
        Me.cmbY1H.ImeMode = CType(resources.GetObject("cmbY1H.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbY1H.IntegralHeight = CType(resources.GetObject("cmbY1H.IntegralHeight"), Boolean)
        Me.cmbY1H.ItemHeight = CType(resources.GetObject("cmbY1H.ItemHeight"), Integer)
        Me.cmbY1H.Items.AddRange(New Object() {resources.GetString("cmbY1H.Items"), resources.GetString("cmbY1H.Items1"), resources.GetString("cmbY1H.Items2")})
        Me.cmbY1H.Location = CType(resources.GetObject("cmbY1H.Location"), System.Drawing.Point)
        Me.cmbY1H.MaxDropDownItems = CType(resources.GetObject("cmbY1H.MaxDropDownItems"), Integer)
        Me.cmbY1H.MaxLength = CType(resources.GetObject("cmbY1H.MaxLength"), Integer)
        Me.cmbY1H.Name = "cmbY1H"
        Me.cmbY1H.RightToLeft = CType(resources.GetObject("cmbY1H.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbY1H.Size = CType(resources.GetObject("cmbY1H.Size"), System.Drawing.Size)
        Me.cmbY1H.TabIndex = CType(resources.GetObject("cmbY1H.TabIndex"), Integer)
        Me.cmbY1H.Text = resources.GetString("cmbY1H.Text")
        Me.cmbY1H.Visible = CType(resources.GetObject("cmbY1H.Visible"), Boolean)
        '
        'btnReset
        '
        Me.btnReset.AccessibleDescription = resources.GetString("btnReset.AccessibleDescription")
        Me.btnReset.AccessibleName = resources.GetString("btnReset.AccessibleName")
        Me.btnReset.Anchor = CType(resources.GetObject("btnReset.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnReset.BackgroundImage = CType(resources.GetObject("btnReset.BackgroundImage"), System.Drawing.Image)
        Me.btnReset.Dock = CType(resources.GetObject("btnReset.Dock"), System.Windows.Forms.DockStyle)
        Me.btnReset.Enabled = CType(resources.GetObject("btnReset.Enabled"), Boolean)
        Me.btnReset.FlatStyle = CType(resources.GetObject("btnReset.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnReset.Font = CType(resources.GetObject("btnReset.Font"), System.Drawing.Font)
        Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
        Me.btnReset.ImageAlign = CType(resources.GetObject("btnReset.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnReset.ImageIndex = CType(resources.GetObject("btnReset.ImageIndex"), Integer)
        Me.btnReset.ImeMode = CType(resources.GetObject("btnReset.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnReset.Location = CType(resources.GetObject("btnReset.Location"), System.Drawing.Point)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.RightToLeft = CType(resources.GetObject("btnReset.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnReset.Size = CType(resources.GetObject("btnReset.Size"), System.Drawing.Size)
        Me.btnReset.TabIndex = CType(resources.GetObject("btnReset.TabIndex"), Integer)
        Me.btnReset.Text = resources.GetString("btnReset.Text")
        Me.btnReset.TextAlign = CType(resources.GetObject("btnReset.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnReset.Visible = CType(resources.GetObject("btnReset.Visible"), Boolean)
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = resources.GetString("Label6.AccessibleDescription")
        Me.Label6.AccessibleName = resources.GetString("Label6.AccessibleName")
        Me.Label6.Anchor = CType(resources.GetObject("Label6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = CType(resources.GetObject("Label6.AutoSize"), Boolean)
        Me.Label6.Dock = CType(resources.GetObject("Label6.Dock"), System.Windows.Forms.DockStyle)
        Me.Label6.Enabled = CType(resources.GetObject("Label6.Enabled"), Boolean)
        Me.Label6.Font = CType(resources.GetObject("Label6.Font"), System.Drawing.Font)
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.ImageAlign = CType(resources.GetObject("Label6.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label6.ImageIndex = CType(resources.GetObject("Label6.ImageIndex"), Integer)
        Me.Label6.ImeMode = CType(resources.GetObject("Label6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.Point)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = CType(resources.GetObject("Label6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label6.Size = CType(resources.GetObject("Label6.Size"), System.Drawing.Size)
        Me.Label6.TabIndex = CType(resources.GetObject("Label6.TabIndex"), Integer)
        Me.Label6.Text = resources.GetString("Label6.Text")
        Me.Label6.TextAlign = CType(resources.GetObject("Label6.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label6.Visible = CType(resources.GetObject("Label6.Visible"), Boolean)
        '
        'cmbY2H
        '
        Me.cmbY2H.AccessibleDescription = resources.GetString("cmbY2H.AccessibleDescription")
        Me.cmbY2H.AccessibleName = resources.GetString("cmbY2H.AccessibleName")
        Me.cmbY2H.Anchor = CType(resources.GetObject("cmbY2H.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbY2H.BackgroundImage = CType(resources.GetObject("cmbY2H.BackgroundImage"), System.Drawing.Image)
        Me.cmbY2H.Dock = CType(resources.GetObject("cmbY2H.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbY2H.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbY2H.Enabled = CType(resources.GetObject("cmbY2H.Enabled"), Boolean)
        Me.cmbY2H.Font = CType(resources.GetObject("cmbY2H.Font"), System.Drawing.Font)
        Me.cmbY2H.ImeMode = CType(resources.GetObject("cmbY2H.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbY2H.IntegralHeight = CType(resources.GetObject("cmbY2H.IntegralHeight"), Boolean)
        Me.cmbY2H.ItemHeight = CType(resources.GetObject("cmbY2H.ItemHeight"), Integer)
        Me.cmbY2H.Items.AddRange(New Object() {resources.GetString("cmbY2H.Items"), resources.GetString("cmbY2H.Items1"), resources.GetString("cmbY2H.Items2")})
        Me.cmbY2H.Location = CType(resources.GetObject("cmbY2H.Location"), System.Drawing.Point)
        Me.cmbY2H.MaxDropDownItems = CType(resources.GetObject("cmbY2H.MaxDropDownItems"), Integer)
        Me.cmbY2H.MaxLength = CType(resources.GetObject("cmbY2H.MaxLength"), Integer)
        Me.cmbY2H.Name = "cmbY2H"
        Me.cmbY2H.RightToLeft = CType(resources.GetObject("cmbY2H.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbY2H.Size = CType(resources.GetObject("cmbY2H.Size"), System.Drawing.Size)
        Me.cmbY2H.TabIndex = CType(resources.GetObject("cmbY2H.TabIndex"), Integer)
        Me.cmbY2H.Text = resources.GetString("cmbY2H.Text")
        Me.cmbY2H.Visible = CType(resources.GetObject("cmbY2H.Visible"), Boolean)
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = resources.GetString("Label7.AccessibleDescription")
        Me.Label7.AccessibleName = resources.GetString("Label7.AccessibleName")
        Me.Label7.Anchor = CType(resources.GetObject("Label7.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = CType(resources.GetObject("Label7.AutoSize"), Boolean)
        Me.Label7.Dock = CType(resources.GetObject("Label7.Dock"), System.Windows.Forms.DockStyle)
        Me.Label7.Enabled = CType(resources.GetObject("Label7.Enabled"), Boolean)
        Me.Label7.Font = CType(resources.GetObject("Label7.Font"), System.Drawing.Font)
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.ImageAlign = CType(resources.GetObject("Label7.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label7.ImageIndex = CType(resources.GetObject("Label7.ImageIndex"), Integer)
        Me.Label7.ImeMode = CType(resources.GetObject("Label7.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.Point)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = CType(resources.GetObject("Label7.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label7.Size = CType(resources.GetObject("Label7.Size"), System.Drawing.Size)
        Me.Label7.TabIndex = CType(resources.GetObject("Label7.TabIndex"), Integer)
        Me.Label7.Text = resources.GetString("Label7.Text")
        Me.Label7.TextAlign = CType(resources.GetObject("Label7.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label7.Visible = CType(resources.GetObject("Label7.Visible"), Boolean)
        '
        'cmbY2L
        '
        Me.cmbY2L.AccessibleDescription = resources.GetString("cmbY2L.AccessibleDescription")
        Me.cmbY2L.AccessibleName = resources.GetString("cmbY2L.AccessibleName")
        Me.cmbY2L.Anchor = CType(resources.GetObject("cmbY2L.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbY2L.BackgroundImage = CType(resources.GetObject("cmbY2L.BackgroundImage"), System.Drawing.Image)
        Me.cmbY2L.Dock = CType(resources.GetObject("cmbY2L.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbY2L.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbY2L.Enabled = CType(resources.GetObject("cmbY2L.Enabled"), Boolean)
        Me.cmbY2L.Font = CType(resources.GetObject("cmbY2L.Font"), System.Drawing.Font)
        Me.cmbY2L.ImeMode = CType(resources.GetObject("cmbY2L.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbY2L.IntegralHeight = CType(resources.GetObject("cmbY2L.IntegralHeight"), Boolean)
        Me.cmbY2L.ItemHeight = CType(resources.GetObject("cmbY2L.ItemHeight"), Integer)
        Me.cmbY2L.Items.AddRange(New Object() {resources.GetString("cmbY2L.Items"), resources.GetString("cmbY2L.Items1"), resources.GetString("cmbY2L.Items2")})
        Me.cmbY2L.Location = CType(resources.GetObject("cmbY2L.Location"), System.Drawing.Point)
        Me.cmbY2L.MaxDropDownItems = CType(resources.GetObject("cmbY2L.MaxDropDownItems"), Integer)
        Me.cmbY2L.MaxLength = CType(resources.GetObject("cmbY2L.MaxLength"), Integer)
        Me.cmbY2L.Name = "cmbY2L"
        Me.cmbY2L.RightToLeft = CType(resources.GetObject("cmbY2L.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbY2L.Size = CType(resources.GetObject("cmbY2L.Size"), System.Drawing.Size)
        Me.cmbY2L.TabIndex = CType(resources.GetObject("cmbY2L.TabIndex"), Integer)
        Me.cmbY2L.Text = resources.GetString("cmbY2L.Text")
        Me.cmbY2L.Visible = CType(resources.GetObject("cmbY2L.Visible"), Boolean)
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = resources.GetString("Label5.AccessibleDescription")
        Me.Label5.AccessibleName = resources.GetString("Label5.AccessibleName")
        Me.Label5.Anchor = CType(resources.GetObject("Label5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = CType(resources.GetObject("Label5.AutoSize"), Boolean)
        Me.Label5.Dock = CType(resources.GetObject("Label5.Dock"), System.Windows.Forms.DockStyle)
        Me.Label5.Enabled = CType(resources.GetObject("Label5.Enabled"), Boolean)
        Me.Label5.Font = CType(resources.GetObject("Label5.Font"), System.Drawing.Font)
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.ImageAlign = CType(resources.GetObject("Label5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label5.ImageIndex = CType(resources.GetObject("Label5.ImageIndex"), Integer)
        Me.Label5.ImeMode = CType(resources.GetObject("Label5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.Point)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = CType(resources.GetObject("Label5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label5.Size = CType(resources.GetObject("Label5.Size"), System.Drawing.Size)
        Me.Label5.TabIndex = CType(resources.GetObject("Label5.TabIndex"), Integer)
        Me.Label5.Text = resources.GetString("Label5.Text")
        Me.Label5.TextAlign = CType(resources.GetObject("Label5.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label5.Visible = CType(resources.GetObject("Label5.Visible"), Boolean)
        '
        'cmbX1
        '
        Me.cmbX1.AccessibleDescription = resources.GetString("cmbX1.AccessibleDescription")
        Me.cmbX1.AccessibleName = resources.GetString("cmbX1.AccessibleName")
        Me.cmbX1.Anchor = CType(resources.GetObject("cmbX1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbX1.BackgroundImage = CType(resources.GetObject("cmbX1.BackgroundImage"), System.Drawing.Image)
        Me.cmbX1.Dock = CType(resources.GetObject("cmbX1.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbX1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbX1.Enabled = CType(resources.GetObject("cmbX1.Enabled"), Boolean)
        Me.cmbX1.Font = CType(resources.GetObject("cmbX1.Font"), System.Drawing.Font)
        Me.cmbX1.ImeMode = CType(resources.GetObject("cmbX1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbX1.IntegralHeight = CType(resources.GetObject("cmbX1.IntegralHeight"), Boolean)
        Me.cmbX1.ItemHeight = CType(resources.GetObject("cmbX1.ItemHeight"), Integer)
        Me.cmbX1.Items.AddRange(New Object() {resources.GetString("cmbX1.Items"), resources.GetString("cmbX1.Items1"), resources.GetString("cmbX1.Items2"), resources.GetString("cmbX1.Items3"), resources.GetString("cmbX1.Items4"), resources.GetString("cmbX1.Items5"), resources.GetString("cmbX1.Items6")})
        Me.cmbX1.Location = CType(resources.GetObject("cmbX1.Location"), System.Drawing.Point)
        Me.cmbX1.MaxDropDownItems = CType(resources.GetObject("cmbX1.MaxDropDownItems"), Integer)
        Me.cmbX1.MaxLength = CType(resources.GetObject("cmbX1.MaxLength"), Integer)
        Me.cmbX1.Name = "cmbX1"
        Me.cmbX1.RightToLeft = CType(resources.GetObject("cmbX1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbX1.Size = CType(resources.GetObject("cmbX1.Size"), System.Drawing.Size)
        Me.cmbX1.TabIndex = CType(resources.GetObject("cmbX1.TabIndex"), Integer)
        Me.cmbX1.Text = resources.GetString("cmbX1.Text")
        Me.cmbX1.Visible = CType(resources.GetObject("cmbX1.Visible"), Boolean)
        '
        'lblY1L
        '
        Me.lblY1L.AccessibleDescription = resources.GetString("lblY1L.AccessibleDescription")
        Me.lblY1L.AccessibleName = resources.GetString("lblY1L.AccessibleName")
        Me.lblY1L.Anchor = CType(resources.GetObject("lblY1L.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblY1L.AutoSize = CType(resources.GetObject("lblY1L.AutoSize"), Boolean)
        Me.lblY1L.Dock = CType(resources.GetObject("lblY1L.Dock"), System.Windows.Forms.DockStyle)
        Me.lblY1L.Enabled = CType(resources.GetObject("lblY1L.Enabled"), Boolean)
        Me.lblY1L.Font = CType(resources.GetObject("lblY1L.Font"), System.Drawing.Font)
        Me.lblY1L.Image = CType(resources.GetObject("lblY1L.Image"), System.Drawing.Image)
        Me.lblY1L.ImageAlign = CType(resources.GetObject("lblY1L.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblY1L.ImageIndex = CType(resources.GetObject("lblY1L.ImageIndex"), Integer)
        Me.lblY1L.ImeMode = CType(resources.GetObject("lblY1L.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblY1L.Location = CType(resources.GetObject("lblY1L.Location"), System.Drawing.Point)
        Me.lblY1L.Name = "lblY1L"
        Me.lblY1L.RightToLeft = CType(resources.GetObject("lblY1L.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblY1L.Size = CType(resources.GetObject("lblY1L.Size"), System.Drawing.Size)
        Me.lblY1L.TabIndex = CType(resources.GetObject("lblY1L.TabIndex"), Integer)
        Me.lblY1L.Text = resources.GetString("lblY1L.Text")
        Me.lblY1L.TextAlign = CType(resources.GetObject("lblY1L.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblY1L.Visible = CType(resources.GetObject("lblY1L.Visible"), Boolean)
        '
        'lblX1L
        '
        Me.lblX1L.AccessibleDescription = resources.GetString("lblX1L.AccessibleDescription")
        Me.lblX1L.AccessibleName = resources.GetString("lblX1L.AccessibleName")
        Me.lblX1L.Anchor = CType(resources.GetObject("lblX1L.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblX1L.AutoSize = CType(resources.GetObject("lblX1L.AutoSize"), Boolean)
        Me.lblX1L.Dock = CType(resources.GetObject("lblX1L.Dock"), System.Windows.Forms.DockStyle)
        Me.lblX1L.Enabled = CType(resources.GetObject("lblX1L.Enabled"), Boolean)
        Me.lblX1L.Font = CType(resources.GetObject("lblX1L.Font"), System.Drawing.Font)
        Me.lblX1L.Image = CType(resources.GetObject("lblX1L.Image"), System.Drawing.Image)
        Me.lblX1L.ImageAlign = CType(resources.GetObject("lblX1L.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblX1L.ImageIndex = CType(resources.GetObject("lblX1L.ImageIndex"), Integer)
        Me.lblX1L.ImeMode = CType(resources.GetObject("lblX1L.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblX1L.Location = CType(resources.GetObject("lblX1L.Location"), System.Drawing.Point)
        Me.lblX1L.Name = "lblX1L"
        Me.lblX1L.RightToLeft = CType(resources.GetObject("lblX1L.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblX1L.Size = CType(resources.GetObject("lblX1L.Size"), System.Drawing.Size)
        Me.lblX1L.TabIndex = CType(resources.GetObject("lblX1L.TabIndex"), Integer)
        Me.lblX1L.Text = resources.GetString("lblX1L.Text")
        Me.lblX1L.TextAlign = CType(resources.GetObject("lblX1L.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblX1L.Visible = CType(resources.GetObject("lblX1L.Visible"), Boolean)
        '
        'cmbY1L
        '
        Me.cmbY1L.AccessibleDescription = resources.GetString("cmbY1L.AccessibleDescription")
        Me.cmbY1L.AccessibleName = resources.GetString("cmbY1L.AccessibleName")
        Me.cmbY1L.Anchor = CType(resources.GetObject("cmbY1L.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbY1L.BackgroundImage = CType(resources.GetObject("cmbY1L.BackgroundImage"), System.Drawing.Image)
        Me.cmbY1L.Dock = CType(resources.GetObject("cmbY1L.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbY1L.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbY1L.Enabled = CType(resources.GetObject("cmbY1L.Enabled"), Boolean)
        Me.cmbY1L.Font = CType(resources.GetObject("cmbY1L.Font"), System.Drawing.Font)
        Me.cmbY1L.ImeMode = CType(resources.GetObject("cmbY1L.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbY1L.IntegralHeight = CType(resources.GetObject("cmbY1L.IntegralHeight"), Boolean)
        Me.cmbY1L.ItemHeight = CType(resources.GetObject("cmbY1L.ItemHeight"), Integer)
        Me.cmbY1L.Items.AddRange(New Object() {resources.GetString("cmbY1L.Items"), resources.GetString("cmbY1L.Items1"), resources.GetString("cmbY1L.Items2")})
        Me.cmbY1L.Location = CType(resources.GetObject("cmbY1L.Location"), System.Drawing.Point)
        Me.cmbY1L.MaxDropDownItems = CType(resources.GetObject("cmbY1L.MaxDropDownItems"), Integer)
        Me.cmbY1L.MaxLength = CType(resources.GetObject("cmbY1L.MaxLength"), Integer)
        Me.cmbY1L.Name = "cmbY1L"
        Me.cmbY1L.RightToLeft = CType(resources.GetObject("cmbY1L.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbY1L.Size = CType(resources.GetObject("cmbY1L.Size"), System.Drawing.Size)
        Me.cmbY1L.TabIndex = CType(resources.GetObject("cmbY1L.TabIndex"), Integer)
        Me.cmbY1L.Text = resources.GetString("cmbY1L.Text")
        Me.cmbY1L.Visible = CType(resources.GetObject("cmbY1L.Visible"), Boolean)
        '
        'grpReject
        '
        Me.grpReject.AccessibleDescription = resources.GetString("grpReject.AccessibleDescription")
        Me.grpReject.AccessibleName = resources.GetString("grpReject.AccessibleName")
        Me.grpReject.Anchor = CType(resources.GetObject("grpReject.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpReject.BackgroundImage = CType(resources.GetObject("grpReject.BackgroundImage"), System.Drawing.Image)
        Me.grpReject.Controls.Add(Me.chkException)
        Me.grpReject.Dock = CType(resources.GetObject("grpReject.Dock"), System.Windows.Forms.DockStyle)
        Me.grpReject.Enabled = CType(resources.GetObject("grpReject.Enabled"), Boolean)
        Me.grpReject.Font = CType(resources.GetObject("grpReject.Font"), System.Drawing.Font)
        Me.grpReject.ImeMode = CType(resources.GetObject("grpReject.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpReject.Location = CType(resources.GetObject("grpReject.Location"), System.Drawing.Point)
        Me.grpReject.Name = "grpReject"
        Me.grpReject.RightToLeft = CType(resources.GetObject("grpReject.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpReject.Size = CType(resources.GetObject("grpReject.Size"), System.Drawing.Size)
        Me.grpReject.TabIndex = CType(resources.GetObject("grpReject.TabIndex"), Integer)
        Me.grpReject.TabStop = False
        Me.grpReject.Text = resources.GetString("grpReject.Text")
        Me.grpReject.Visible = CType(resources.GetObject("grpReject.Visible"), Boolean)
        '
        'chkException
        '
        Me.chkException.AccessibleDescription = resources.GetString("chkException.AccessibleDescription")
        Me.chkException.AccessibleName = resources.GetString("chkException.AccessibleName")
        Me.chkException.Anchor = CType(resources.GetObject("chkException.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkException.Appearance = CType(resources.GetObject("chkException.Appearance"), System.Windows.Forms.Appearance)
        Me.chkException.BackgroundImage = CType(resources.GetObject("chkException.BackgroundImage"), System.Drawing.Image)
        Me.chkException.CheckAlign = CType(resources.GetObject("chkException.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkException.Dock = CType(resources.GetObject("chkException.Dock"), System.Windows.Forms.DockStyle)
        Me.chkException.Enabled = CType(resources.GetObject("chkException.Enabled"), Boolean)
        Me.chkException.FlatStyle = CType(resources.GetObject("chkException.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkException.Font = CType(resources.GetObject("chkException.Font"), System.Drawing.Font)
        Me.chkException.Image = CType(resources.GetObject("chkException.Image"), System.Drawing.Image)
        Me.chkException.ImageAlign = CType(resources.GetObject("chkException.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkException.ImageIndex = CType(resources.GetObject("chkException.ImageIndex"), Integer)
        Me.chkException.ImeMode = CType(resources.GetObject("chkException.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkException.Location = CType(resources.GetObject("chkException.Location"), System.Drawing.Point)
        Me.chkException.Name = "chkException"
        Me.chkException.RightToLeft = CType(resources.GetObject("chkException.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkException.Size = CType(resources.GetObject("chkException.Size"), System.Drawing.Size)
        Me.chkException.TabIndex = CType(resources.GetObject("chkException.TabIndex"), Integer)
        Me.chkException.Text = resources.GetString("chkException.Text")
        Me.chkException.TextAlign = CType(resources.GetObject("chkException.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkException.Visible = CType(resources.GetObject("chkException.Visible"), Boolean)
        '
        'lblHead
        '
        Me.lblHead.AccessibleDescription = resources.GetString("lblHead.AccessibleDescription")
        Me.lblHead.AccessibleName = resources.GetString("lblHead.AccessibleName")
        Me.lblHead.Anchor = CType(resources.GetObject("lblHead.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblHead.AutoSize = CType(resources.GetObject("lblHead.AutoSize"), Boolean)
        Me.lblHead.Dock = CType(resources.GetObject("lblHead.Dock"), System.Windows.Forms.DockStyle)
        Me.lblHead.Enabled = CType(resources.GetObject("lblHead.Enabled"), Boolean)
        Me.lblHead.Font = CType(resources.GetObject("lblHead.Font"), System.Drawing.Font)
        Me.lblHead.Image = CType(resources.GetObject("lblHead.Image"), System.Drawing.Image)
        Me.lblHead.ImageAlign = CType(resources.GetObject("lblHead.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblHead.ImageIndex = CType(resources.GetObject("lblHead.ImageIndex"), Integer)
        Me.lblHead.ImeMode = CType(resources.GetObject("lblHead.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblHead.Location = CType(resources.GetObject("lblHead.Location"), System.Drawing.Point)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.RightToLeft = CType(resources.GetObject("lblHead.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblHead.Size = CType(resources.GetObject("lblHead.Size"), System.Drawing.Size)
        Me.lblHead.TabIndex = CType(resources.GetObject("lblHead.TabIndex"), Integer)
        Me.lblHead.Text = resources.GetString("lblHead.Text")
        Me.lblHead.TextAlign = CType(resources.GetObject("lblHead.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblHead.Visible = CType(resources.GetObject("lblHead.Visible"), Boolean)
        '
        'grpBoxGraph
        '
        Me.grpBoxGraph.AccessibleDescription = resources.GetString("grpBoxGraph.AccessibleDescription")
        Me.grpBoxGraph.AccessibleName = resources.GetString("grpBoxGraph.AccessibleName")
        Me.grpBoxGraph.Anchor = CType(resources.GetObject("grpBoxGraph.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBoxGraph.BackgroundImage = CType(resources.GetObject("grpBoxGraph.BackgroundImage"), System.Drawing.Image)
        Me.grpBoxGraph.Controls.Add(Me.chkDP)
        Me.grpBoxGraph.Controls.Add(Me.chkMAP)
        Me.grpBoxGraph.Controls.Add(Me.chkPulse)
        Me.grpBoxGraph.Controls.Add(Me.chkDIA)
        Me.grpBoxGraph.Controls.Add(Me.chkSYS)
        Me.grpBoxGraph.Dock = CType(resources.GetObject("grpBoxGraph.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBoxGraph.Enabled = CType(resources.GetObject("grpBoxGraph.Enabled"), Boolean)
        Me.grpBoxGraph.Font = CType(resources.GetObject("grpBoxGraph.Font"), System.Drawing.Font)
        Me.grpBoxGraph.ImeMode = CType(resources.GetObject("grpBoxGraph.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBoxGraph.Location = CType(resources.GetObject("grpBoxGraph.Location"), System.Drawing.Point)
        Me.grpBoxGraph.Name = "grpBoxGraph"
        Me.grpBoxGraph.RightToLeft = CType(resources.GetObject("grpBoxGraph.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBoxGraph.Size = CType(resources.GetObject("grpBoxGraph.Size"), System.Drawing.Size)
        Me.grpBoxGraph.TabIndex = CType(resources.GetObject("grpBoxGraph.TabIndex"), Integer)
        Me.grpBoxGraph.TabStop = False
        Me.grpBoxGraph.Text = resources.GetString("grpBoxGraph.Text")
        Me.grpBoxGraph.Visible = CType(resources.GetObject("grpBoxGraph.Visible"), Boolean)
        '
        'chkDP
        '
        Me.chkDP.AccessibleDescription = resources.GetString("chkDP.AccessibleDescription")
        Me.chkDP.AccessibleName = resources.GetString("chkDP.AccessibleName")
        Me.chkDP.Anchor = CType(resources.GetObject("chkDP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkDP.Appearance = CType(resources.GetObject("chkDP.Appearance"), System.Windows.Forms.Appearance)
        Me.chkDP.BackgroundImage = CType(resources.GetObject("chkDP.BackgroundImage"), System.Drawing.Image)
        Me.chkDP.CheckAlign = CType(resources.GetObject("chkDP.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkDP.Dock = CType(resources.GetObject("chkDP.Dock"), System.Windows.Forms.DockStyle)
        Me.chkDP.Enabled = CType(resources.GetObject("chkDP.Enabled"), Boolean)
        Me.chkDP.FlatStyle = CType(resources.GetObject("chkDP.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkDP.Font = CType(resources.GetObject("chkDP.Font"), System.Drawing.Font)
        Me.chkDP.Image = CType(resources.GetObject("chkDP.Image"), System.Drawing.Image)
        Me.chkDP.ImageAlign = CType(resources.GetObject("chkDP.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkDP.ImageIndex = CType(resources.GetObject("chkDP.ImageIndex"), Integer)
        Me.chkDP.ImeMode = CType(resources.GetObject("chkDP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkDP.Location = CType(resources.GetObject("chkDP.Location"), System.Drawing.Point)
        Me.chkDP.Name = "chkDP"
        Me.chkDP.RightToLeft = CType(resources.GetObject("chkDP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkDP.Size = CType(resources.GetObject("chkDP.Size"), System.Drawing.Size)
        Me.chkDP.TabIndex = CType(resources.GetObject("chkDP.TabIndex"), Integer)
        Me.chkDP.Text = resources.GetString("chkDP.Text")
        Me.chkDP.TextAlign = CType(resources.GetObject("chkDP.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkDP.Visible = CType(resources.GetObject("chkDP.Visible"), Boolean)
        '
        'chkMAP
        '
        Me.chkMAP.AccessibleDescription = resources.GetString("chkMAP.AccessibleDescription")
        Me.chkMAP.AccessibleName = resources.GetString("chkMAP.AccessibleName")
        Me.chkMAP.Anchor = CType(resources.GetObject("chkMAP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkMAP.Appearance = CType(resources.GetObject("chkMAP.Appearance"), System.Windows.Forms.Appearance)
        Me.chkMAP.BackgroundImage = CType(resources.GetObject("chkMAP.BackgroundImage"), System.Drawing.Image)
        Me.chkMAP.CheckAlign = CType(resources.GetObject("chkMAP.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkMAP.Checked = True
        Me.chkMAP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMAP.Dock = CType(resources.GetObject("chkMAP.Dock"), System.Windows.Forms.DockStyle)
        Me.chkMAP.Enabled = CType(resources.GetObject("chkMAP.Enabled"), Boolean)
        Me.chkMAP.FlatStyle = CType(resources.GetObject("chkMAP.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkMAP.Font = CType(resources.GetObject("chkMAP.Font"), System.Drawing.Font)
        Me.chkMAP.Image = CType(resources.GetObject("chkMAP.Image"), System.Drawing.Image)
        Me.chkMAP.ImageAlign = CType(resources.GetObject("chkMAP.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkMAP.ImageIndex = CType(resources.GetObject("chkMAP.ImageIndex"), Integer)
        Me.chkMAP.ImeMode = CType(resources.GetObject("chkMAP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkMAP.Location = CType(resources.GetObject("chkMAP.Location"), System.Drawing.Point)
        Me.chkMAP.Name = "chkMAP"
        Me.chkMAP.RightToLeft = CType(resources.GetObject("chkMAP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkMAP.Size = CType(resources.GetObject("chkMAP.Size"), System.Drawing.Size)
        Me.chkMAP.TabIndex = CType(resources.GetObject("chkMAP.TabIndex"), Integer)
        Me.chkMAP.Text = resources.GetString("chkMAP.Text")
        Me.chkMAP.TextAlign = CType(resources.GetObject("chkMAP.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkMAP.Visible = CType(resources.GetObject("chkMAP.Visible"), Boolean)
        '
        'chkPulse
        '
        Me.chkPulse.AccessibleDescription = resources.GetString("chkPulse.AccessibleDescription")
        Me.chkPulse.AccessibleName = resources.GetString("chkPulse.AccessibleName")
        Me.chkPulse.Anchor = CType(resources.GetObject("chkPulse.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkPulse.Appearance = CType(resources.GetObject("chkPulse.Appearance"), System.Windows.Forms.Appearance)
        Me.chkPulse.BackgroundImage = CType(resources.GetObject("chkPulse.BackgroundImage"), System.Drawing.Image)
        Me.chkPulse.CheckAlign = CType(resources.GetObject("chkPulse.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkPulse.Checked = True
        Me.chkPulse.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPulse.Dock = CType(resources.GetObject("chkPulse.Dock"), System.Windows.Forms.DockStyle)
        Me.chkPulse.Enabled = CType(resources.GetObject("chkPulse.Enabled"), Boolean)
        Me.chkPulse.FlatStyle = CType(resources.GetObject("chkPulse.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkPulse.Font = CType(resources.GetObject("chkPulse.Font"), System.Drawing.Font)
        Me.chkPulse.Image = CType(resources.GetObject("chkPulse.Image"), System.Drawing.Image)
        Me.chkPulse.ImageAlign = CType(resources.GetObject("chkPulse.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkPulse.ImageIndex = CType(resources.GetObject("chkPulse.ImageIndex"), Integer)
        Me.chkPulse.ImeMode = CType(resources.GetObject("chkPulse.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkPulse.Location = CType(resources.GetObject("chkPulse.Location"), System.Drawing.Point)
        Me.chkPulse.Name = "chkPulse"
        Me.chkPulse.RightToLeft = CType(resources.GetObject("chkPulse.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkPulse.Size = CType(resources.GetObject("chkPulse.Size"), System.Drawing.Size)
        Me.chkPulse.TabIndex = CType(resources.GetObject("chkPulse.TabIndex"), Integer)
        Me.chkPulse.Text = resources.GetString("chkPulse.Text")
        Me.chkPulse.TextAlign = CType(resources.GetObject("chkPulse.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkPulse.Visible = CType(resources.GetObject("chkPulse.Visible"), Boolean)
        '
        'chkDIA
        '
        Me.chkDIA.AccessibleDescription = resources.GetString("chkDIA.AccessibleDescription")
        Me.chkDIA.AccessibleName = resources.GetString("chkDIA.AccessibleName")
        Me.chkDIA.Anchor = CType(resources.GetObject("chkDIA.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkDIA.Appearance = CType(resources.GetObject("chkDIA.Appearance"), System.Windows.Forms.Appearance)
        Me.chkDIA.BackgroundImage = CType(resources.GetObject("chkDIA.BackgroundImage"), System.Drawing.Image)
        Me.chkDIA.CheckAlign = CType(resources.GetObject("chkDIA.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkDIA.Checked = True
        Me.chkDIA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDIA.Dock = CType(resources.GetObject("chkDIA.Dock"), System.Windows.Forms.DockStyle)
        Me.chkDIA.Enabled = CType(resources.GetObject("chkDIA.Enabled"), Boolean)
        Me.chkDIA.FlatStyle = CType(resources.GetObject("chkDIA.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkDIA.Font = CType(resources.GetObject("chkDIA.Font"), System.Drawing.Font)
        Me.chkDIA.Image = CType(resources.GetObject("chkDIA.Image"), System.Drawing.Image)
        Me.chkDIA.ImageAlign = CType(resources.GetObject("chkDIA.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkDIA.ImageIndex = CType(resources.GetObject("chkDIA.ImageIndex"), Integer)
        Me.chkDIA.ImeMode = CType(resources.GetObject("chkDIA.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkDIA.Location = CType(resources.GetObject("chkDIA.Location"), System.Drawing.Point)
        Me.chkDIA.Name = "chkDIA"
        Me.chkDIA.RightToLeft = CType(resources.GetObject("chkDIA.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkDIA.Size = CType(resources.GetObject("chkDIA.Size"), System.Drawing.Size)
        Me.chkDIA.TabIndex = CType(resources.GetObject("chkDIA.TabIndex"), Integer)
        Me.chkDIA.Text = resources.GetString("chkDIA.Text")
        Me.chkDIA.TextAlign = CType(resources.GetObject("chkDIA.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkDIA.Visible = CType(resources.GetObject("chkDIA.Visible"), Boolean)
        '
        'chkSYS
        '
        Me.chkSYS.AccessibleDescription = resources.GetString("chkSYS.AccessibleDescription")
        Me.chkSYS.AccessibleName = resources.GetString("chkSYS.AccessibleName")
        Me.chkSYS.Anchor = CType(resources.GetObject("chkSYS.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkSYS.Appearance = CType(resources.GetObject("chkSYS.Appearance"), System.Windows.Forms.Appearance)
        Me.chkSYS.BackgroundImage = CType(resources.GetObject("chkSYS.BackgroundImage"), System.Drawing.Image)
        Me.chkSYS.CheckAlign = CType(resources.GetObject("chkSYS.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkSYS.Checked = True
        Me.chkSYS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSYS.Dock = CType(resources.GetObject("chkSYS.Dock"), System.Windows.Forms.DockStyle)
        Me.chkSYS.Enabled = CType(resources.GetObject("chkSYS.Enabled"), Boolean)
        Me.chkSYS.FlatStyle = CType(resources.GetObject("chkSYS.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkSYS.Font = CType(resources.GetObject("chkSYS.Font"), System.Drawing.Font)
        Me.chkSYS.Image = CType(resources.GetObject("chkSYS.Image"), System.Drawing.Image)
        Me.chkSYS.ImageAlign = CType(resources.GetObject("chkSYS.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkSYS.ImageIndex = CType(resources.GetObject("chkSYS.ImageIndex"), Integer)
        Me.chkSYS.ImeMode = CType(resources.GetObject("chkSYS.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkSYS.Location = CType(resources.GetObject("chkSYS.Location"), System.Drawing.Point)
        Me.chkSYS.Name = "chkSYS"
        Me.chkSYS.RightToLeft = CType(resources.GetObject("chkSYS.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkSYS.Size = CType(resources.GetObject("chkSYS.Size"), System.Drawing.Size)
        Me.chkSYS.TabIndex = CType(resources.GetObject("chkSYS.TabIndex"), Integer)
        Me.chkSYS.Text = resources.GetString("chkSYS.Text")
        Me.chkSYS.TextAlign = CType(resources.GetObject("chkSYS.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkSYS.Visible = CType(resources.GetObject("chkSYS.Visible"), Boolean)
        '
        'tmrLookUp
        '
        Me.tmrLookUp.Interval = 500
        '
        'tmrRefresh
        '
        Me.tmrRefresh.Interval = 10
        '
        'tmrKill
        '
        Me.tmrKill.Interval = 50
        '
        'frmDspLongTrend
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.pnlUpper)
        Me.Controls.Add(Me.spltData)
        Me.Controls.Add(Me.pnlLower)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmDspLongTrend"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.pnlLower.ResumeLayout(False)
        CType(Me.vasMeas2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vasMeas2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUpper.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlControl.ResumeLayout(False)
        Me.grpAxis.ResumeLayout(False)
        Me.grpReject.ResumeLayout(False)
        Me.grpBoxGraph.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 

End Class
