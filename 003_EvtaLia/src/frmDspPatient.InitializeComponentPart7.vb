Partial Public Class frmDspPatient
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDspPatient))
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        '
        'tlbBtnGraph0
        '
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
        Me.tlbBtnGraph2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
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
        Me.tlbBtnGraph6.Text = resources.GetString("tlbBtnGraph6.Text")
        Me.tlbBtnGraph6.ToolTipText = resources.GetString("tlbBtnGraph6.ToolTipText")
        Me.tlbBtnGraph6.Visible = CType(resources.GetObject("tlbBtnGraph6.Visible"), Boolean)
        '
        'tlbBtnGraph7
        '
        Me.tlbBtnGraph7.Enabled = CType(resources.GetObject("tlbBtnGraph7.Enabled"), Boolean)
        Me.tlbBtnGraph7.ImageIndex = CType(resources.GetObject("tlbBtnGraph7.ImageIndex"), Integer)
        Me.tlbBtnGraph7.Text = resources.GetString("tlbBtnGraph7.Text")
        Me.tlbBtnGraph7.ToolTipText = resources.GetString("tlbBtnGraph7.ToolTipText")
        Me.tlbBtnGraph7.Visible = CType(resources.GetObject("tlbBtnGraph7.Visible"), Boolean)
        '
        'tlbBtnGraph8
        '
        Me.tlbBtnGraph8.Enabled = CType(resources.GetObject("tlbBtnGraph8.Enabled"), Boolean)
        Me.tlbBtnGraph8.ImageIndex = CType(resources.GetObject("tlbBtnGraph8.ImageIndex"), Integer)
        Me.tlbBtnGraph8.Text = resources.GetString("tlbBtnGraph8.Text")
        Me.tlbBtnGraph8.ToolTipText = resources.GetString("tlbBtnGraph8.ToolTipText")
        Me.tlbBtnGraph8.Visible = CType(resources.GetObject("tlbBtnGraph8.Visible"), Boolean)
        '
        'tlbBtnGraph9
        '
        Me.tlbBtnGraph9.Enabled = CType(resources.GetObject("tlbBtnGraph9.Enabled"), Boolean)
        Me.tlbBtnGraph9.ImageIndex = CType(resources.GetObject("tlbBtnGraph9.ImageIndex"), Integer)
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
        Me.tlbBtnGraph11.Text = resources.GetString("tlbBtnGraph11.Text")
        Me.tlbBtnGraph11.ToolTipText = resources.GetString("tlbBtnGraph11.ToolTipText")
        Me.tlbBtnGraph11.Visible = CType(resources.GetObject("tlbBtnGraph11.Visible"), Boolean)
        '
        'tlbBtnGraph12
        '
        Me.tlbBtnGraph12.Enabled = CType(resources.GetObject("tlbBtnGraph12.Enabled"), Boolean)
        Me.tlbBtnGraph12.ImageIndex = CType(resources.GetObject("tlbBtnGraph12.ImageIndex"), Integer)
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
        Me.tlbBtnGraph16.Text = resources.GetString("tlbBtnGraph16.Text")
        Me.tlbBtnGraph16.ToolTipText = resources.GetString("tlbBtnGraph16.ToolTipText")
        Me.tlbBtnGraph16.Visible = CType(resources.GetObject("tlbBtnGraph16.Visible"), Boolean)
        '
        'tlbBtnGraph17
        '
        Me.tlbBtnGraph17.Enabled = CType(resources.GetObject("tlbBtnGraph17.Enabled"), Boolean)
        Me.tlbBtnGraph17.ImageIndex = CType(resources.GetObject("tlbBtnGraph17.ImageIndex"), Integer)
        Me.tlbBtnGraph17.Text = resources.GetString("tlbBtnGraph17.Text")
        Me.tlbBtnGraph17.ToolTipText = resources.GetString("tlbBtnGraph17.ToolTipText")
        Me.tlbBtnGraph17.Visible = CType(resources.GetObject("tlbBtnGraph17.Visible"), Boolean)
        '
        'imgLstGraph
        '
        Me.imgLstGraph.ImageSize = CType(resources.GetObject("imgLstGraph.ImageSize"), System.Drawing.Size)
        Me.imgLstGraph.ImageStream = CType(resources.GetObject("imgLstGraph.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstGraph.TransparentColor = System.Drawing.Color.Transparent
        '
        'sptCenter
        '
        Me.sptCenter.AccessibleDescription = resources.GetString("sptCenter.AccessibleDescription")
        Me.sptCenter.AccessibleName = resources.GetString("sptCenter.AccessibleName")
        Me.sptCenter.Anchor = CType(resources.GetObject("sptCenter.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.sptCenter.BackColor = System.Drawing.SystemColors.ControlDark
        Me.sptCenter.BackgroundImage = CType(resources.GetObject("sptCenter.BackgroundImage"), System.Drawing.Image)
        Me.sptCenter.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.sptCenter.Dock = CType(resources.GetObject("sptCenter.Dock"), System.Windows.Forms.DockStyle)
        Me.sptCenter.Enabled = CType(resources.GetObject("sptCenter.Enabled"), Boolean)
        Me.sptCenter.Font = CType(resources.GetObject("sptCenter.Font"), System.Drawing.Font)
        Me.sptCenter.ImeMode = CType(resources.GetObject("sptCenter.ImeMode"), System.Windows.Forms.ImeMode)
        Me.sptCenter.Location = CType(resources.GetObject("sptCenter.Location"), System.Drawing.Point)
        Me.sptCenter.MinExtra = CType(resources.GetObject("sptCenter.MinExtra"), Integer)
        Me.sptCenter.MinSize = CType(resources.GetObject("sptCenter.MinSize"), Integer)
        Me.sptCenter.Name = "sptCenter"
        Me.sptCenter.RightToLeft = CType(resources.GetObject("sptCenter.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.sptCenter.Size = CType(resources.GetObject("sptCenter.Size"), System.Drawing.Size)
        Me.sptCenter.TabIndex = CType(resources.GetObject("sptCenter.TabIndex"), Integer)
        Me.sptCenter.TabStop = False
        Me.sptCenter.Visible = CType(resources.GetObject("sptCenter.Visible"), Boolean)
        '
        'tlbMeasData
        '
        Me.tlbMeasData.AccessibleDescription = resources.GetString("tlbMeasData.AccessibleDescription")
        Me.tlbMeasData.AccessibleName = resources.GetString("tlbMeasData.AccessibleName")
        Me.tlbMeasData.Anchor = CType(resources.GetObject("tlbMeasData.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tlbMeasData.Appearance = CType(resources.GetObject("tlbMeasData.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.tlbMeasData.AutoSize = CType(resources.GetObject("tlbMeasData.AutoSize"), Boolean)
        Me.tlbMeasData.BackgroundImage = CType(resources.GetObject("tlbMeasData.BackgroundImage"), System.Drawing.Image)
        Me.tlbMeasData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlbMeasData.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlbBtnGsel0, Me.tlbBtnGsel1, Me.tlbBtnGsel2})
        Me.tlbMeasData.ButtonSize = CType(resources.GetObject("tlbMeasData.ButtonSize"), System.Drawing.Size)
        Me.tlbMeasData.Dock = CType(resources.GetObject("tlbMeasData.Dock"), System.Windows.Forms.DockStyle)
        Me.tlbMeasData.DropDownArrows = CType(resources.GetObject("tlbMeasData.DropDownArrows"), Boolean)
        Me.tlbMeasData.Enabled = CType(resources.GetObject("tlbMeasData.Enabled"), Boolean)
        Me.tlbMeasData.Font = CType(resources.GetObject("tlbMeasData.Font"), System.Drawing.Font)
        Me.tlbMeasData.ImageList = Me.imgLstChg
        Me.tlbMeasData.ImeMode = CType(resources.GetObject("tlbMeasData.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tlbMeasData.Location = CType(resources.GetObject("tlbMeasData.Location"), System.Drawing.Point)
        Me.tlbMeasData.Name = "tlbMeasData"
        Me.tlbMeasData.RightToLeft = CType(resources.GetObject("tlbMeasData.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tlbMeasData.ShowToolTips = CType(resources.GetObject("tlbMeasData.ShowToolTips"), Boolean)
        Me.tlbMeasData.Size = CType(resources.GetObject("tlbMeasData.Size"), System.Drawing.Size)
        Me.tlbMeasData.TabIndex = CType(resources.GetObject("tlbMeasData.TabIndex"), Integer)
        Me.tlbMeasData.TextAlign = CType(resources.GetObject("tlbMeasData.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.tlbMeasData.Visible = CType(resources.GetObject("tlbMeasData.Visible"), Boolean)
        Me.tlbMeasData.Wrappable = CType(resources.GetObject("tlbMeasData.Wrappable"), Boolean)
        '
        'tlbBtnGsel0
        '
        Me.tlbBtnGsel0.Enabled = CType(resources.GetObject("tlbBtnGsel0.Enabled"), Boolean)
        Me.tlbBtnGsel0.ImageIndex = CType(resources.GetObject("tlbBtnGsel0.ImageIndex"), Integer)
        Me.tlbBtnGsel0.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnGsel0.Text = resources.GetString("tlbBtnGsel0.Text")
        Me.tlbBtnGsel0.ToolTipText = resources.GetString("tlbBtnGsel0.ToolTipText")
        Me.tlbBtnGsel0.Visible = CType(resources.GetObject("tlbBtnGsel0.Visible"), Boolean)
        '
        'tlbBtnGsel1
        '
        Me.tlbBtnGsel1.Enabled = CType(resources.GetObject("tlbBtnGsel1.Enabled"), Boolean)
        Me.tlbBtnGsel1.ImageIndex = CType(resources.GetObject("tlbBtnGsel1.ImageIndex"), Integer)
        Me.tlbBtnGsel1.Text = resources.GetString("tlbBtnGsel1.Text")
        Me.tlbBtnGsel1.ToolTipText = resources.GetString("tlbBtnGsel1.ToolTipText")
        Me.tlbBtnGsel1.Visible = CType(resources.GetObject("tlbBtnGsel1.Visible"), Boolean)
        '
        'tlbBtnGsel2
        '
        Me.tlbBtnGsel2.Enabled = CType(resources.GetObject("tlbBtnGsel2.Enabled"), Boolean)
        Me.tlbBtnGsel2.ImageIndex = CType(resources.GetObject("tlbBtnGsel2.ImageIndex"), Integer)
        Me.tlbBtnGsel2.Text = resources.GetString("tlbBtnGsel2.Text")
        Me.tlbBtnGsel2.ToolTipText = resources.GetString("tlbBtnGsel2.ToolTipText")
        Me.tlbBtnGsel2.Visible = CType(resources.GetObject("tlbBtnGsel2.Visible"), Boolean)
        '
        'imgLstChg
        '
        Me.imgLstChg.ImageSize = CType(resources.GetObject("imgLstChg.ImageSize"), System.Drawing.Size)
        Me.imgLstChg.ImageStream = CType(resources.GetObject("imgLstChg.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstChg.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Enabled = CType(resources.GetObject("ToolBarButton7.Enabled"), Boolean)
        Me.ToolBarButton7.ImageIndex = CType(resources.GetObject("ToolBarButton7.ImageIndex"), Integer)
        Me.ToolBarButton7.Text = resources.GetString("ToolBarButton7.Text")
        Me.ToolBarButton7.ToolTipText = resources.GetString("ToolBarButton7.ToolTipText")
        Me.ToolBarButton7.Visible = CType(resources.GetObject("ToolBarButton7.Visible"), Boolean)
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.Enabled = CType(resources.GetObject("ToolBarButton8.Enabled"), Boolean)
        Me.ToolBarButton8.ImageIndex = CType(resources.GetObject("ToolBarButton8.ImageIndex"), Integer)
        Me.ToolBarButton8.Text = resources.GetString("ToolBarButton8.Text")
        Me.ToolBarButton8.ToolTipText = resources.GetString("ToolBarButton8.ToolTipText")
        Me.ToolBarButton8.Visible = CType(resources.GetObject("ToolBarButton8.Visible"), Boolean)
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.Enabled = CType(resources.GetObject("ToolBarButton9.Enabled"), Boolean)
        Me.ToolBarButton9.ImageIndex = CType(resources.GetObject("ToolBarButton9.ImageIndex"), Integer)
        Me.ToolBarButton9.Text = resources.GetString("ToolBarButton9.Text")
        Me.ToolBarButton9.ToolTipText = resources.GetString("ToolBarButton9.ToolTipText")
        Me.ToolBarButton9.Visible = CType(resources.GetObject("ToolBarButton9.Visible"), Boolean)
        '
        'pnlMainDown
        '
        Me.pnlMainDown.AccessibleDescription = resources.GetString("pnlMainDown.AccessibleDescription")
        Me.pnlMainDown.AccessibleName = resources.GetString("pnlMainDown.AccessibleName")
        Me.pnlMainDown.Anchor = CType(resources.GetObject("pnlMainDown.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pnlMainDown.AutoScroll = CType(resources.GetObject("pnlMainDown.AutoScroll"), Boolean)
        Me.pnlMainDown.AutoScrollMargin = CType(resources.GetObject("pnlMainDown.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlMainDown.AutoScrollMinSize = CType(resources.GetObject("pnlMainDown.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlMainDown.BackgroundImage = CType(resources.GetObject("pnlMainDown.BackgroundImage"), System.Drawing.Image)
        Me.pnlMainDown.Controls.Add(Me.vasMeas)
        Me.pnlMainDown.Controls.Add(Me.picPreview)
        Me.pnlMainDown.Dock = CType(resources.GetObject("pnlMainDown.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlMainDown.Enabled = CType(resources.GetObject("pnlMainDown.Enabled"), Boolean)
        Me.pnlMainDown.Font = CType(resources.GetObject("pnlMainDown.Font"), System.Drawing.Font)
        Me.pnlMainDown.ImeMode = CType(resources.GetObject("pnlMainDown.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlMainDown.Location = CType(resources.GetObject("pnlMainDown.Location"), System.Drawing.Point)
        Me.pnlMainDown.Name = "pnlMainDown"
        Me.pnlMainDown.RightToLeft = CType(resources.GetObject("pnlMainDown.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlMainDown.Size = CType(resources.GetObject("pnlMainDown.Size"), System.Drawing.Size)
        Me.pnlMainDown.TabIndex = CType(resources.GetObject("pnlMainDown.TabIndex"), Integer)
        Me.pnlMainDown.Text = resources.GetString("pnlMainDown.Text")
        Me.pnlMainDown.Visible = CType(resources.GetObject("pnlMainDown.Visible"), Boolean)
        '
        'vasMeas
        '
        Me.vasMeas.About = "2.5.1013.2002"
        Me.vasMeas.AccessibleDescription = resources.GetString("vasMeas.AccessibleDescription")
        Me.vasMeas.AccessibleName = resources.GetString("vasMeas.AccessibleName")
        Me.vasMeas.Anchor = CType(resources.GetObject("vasMeas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.vasMeas.BackColor = System.Drawing.SystemColors.Control
        Me.vasMeas.BackgroundImage = CType(resources.GetObject("vasMeas.BackgroundImage"), System.Drawing.Image)
        Me.vasMeas.Dock = CType(resources.GetObject("vasMeas.Dock"), System.Windows.Forms.DockStyle)
        Me.vasMeas.EditModeReplace = True
        Me.vasMeas.Enabled = CType(resources.GetObject("vasMeas.Enabled"), Boolean)
        Me.vasMeas.Font = CType(resources.GetObject("vasMeas.Font"), System.Drawing.Font)
        Me.vasMeas.ImeMode = CType(resources.GetObject("vasMeas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.vasMeas.Location = CType(resources.GetObject("vasMeas.Location"), System.Drawing.Point)
        Me.vasMeas.Name = "vasMeas"
        Me.vasMeas.RightToLeft = CType(resources.GetObject("vasMeas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.vasMeas.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.vasMeas_Sheet1})
        Me.vasMeas.Size = CType(resources.GetObject("vasMeas.Size"), System.Drawing.Size)
        Me.vasMeas.TabIndex = CType(resources.GetObject("vasMeas.TabIndex"), Integer)
        Me.vasMeas.Visible = CType(resources.GetObject("vasMeas.Visible"), Boolean)
        '
        'vasMeas_Sheet1
        '
        Me.vasMeas_Sheet1.Reset()
        Me.vasMeas_Sheet1.SheetName = "Sheet1"
        Me.vasMeas_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.vasMeas_Sheet1.ColumnCount = 13
        Me.vasMeas_Sheet1.RowCount = 20
        Me.vasMeas_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "SYS"
        Me.vasMeas_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "DIA"
        Me.vasMeas_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "MAP"
        Me.vasMeas_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pulse"
        Me.vasMeas_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "DP"
        Me.vasMeas_Sheet1.ColumnHeader.Columns.Default.Resizable = False
        Me.vasMeas_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.vasMeas_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.vasMeas_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.vasMeas_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.vasMeas_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.vasMeas_Sheet1.ColumnHeader.Rows.Get(0).Height = 17.0!
        Me.vasMeas_Sheet1.Columns.Default.Resizable = False
        Me.vasMeas_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.vasMeas_Sheet1.Columns.Default.Width = 64.0!
        TextCellType15.MaxLength = 60
        Me.vasMeas_Sheet1.Columns.Get(0).CellType = TextCellType15
        Me.vasMeas_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasMeas_Sheet1.Columns.Get(0).Locked = True
        Me.vasMeas_Sheet1.Columns.Get(0).Resizable = True
        Me.vasMeas_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas_Sheet1.Columns.Get(0).Width = 126.0!
        TextCellType16.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType16.MaxLength = 60
        Me.vasMeas_Sheet1.Columns.Get(1).CellType = TextCellType16
        Me.vasMeas_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.vasMeas_Sheet1.Columns.Get(1).Label = "SYS"
        Me.vasMeas_Sheet1.Columns.Get(1).Locked = True
        Me.vasMeas_Sheet1.Columns.Get(1).Resizable = True
        Me.vasMeas_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas_Sheet1.Columns.Get(1).Width = 44.0!
        TextCellType17.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType17.MaxLength = 60
        Me.vasMeas_Sheet1.Columns.Get(2).CellType = TextCellType17
        Me.vasMeas_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.vasMeas_Sheet1.Columns.Get(2).Label = "DIA"
        Me.vasMeas_Sheet1.Columns.Get(2).Locked = True
        Me.vasMeas_Sheet1.Columns.Get(2).Resizable = True
        Me.vasMeas_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas_Sheet1.Columns.Get(2).Width = 44.0!
        TextCellType18.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType18.MaxLength = 60
        Me.vasMeas_Sheet1.Columns.Get(3).CellType = TextCellType18
        Me.vasMeas_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.vasMeas_Sheet1.Columns.Get(3).Label = "MAP"
        Me.vasMeas_Sheet1.Columns.Get(3).Locked = True
        Me.vasMeas_Sheet1.Columns.Get(3).Resizable = True
        Me.vasMeas_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas_Sheet1.Columns.Get(3).Width = 44.0!
        TextCellType19.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType19.MaxLength = 60
        Me.vasMeas_Sheet1.Columns.Get(4).CellType = TextCellType19
        Me.vasMeas_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.vasMeas_Sheet1.Columns.Get(4).Label = "Pulse"
        Me.vasMeas_Sheet1.Columns.Get(4).Locked = True
        Me.vasMeas_Sheet1.Columns.Get(4).Resizable = True
        Me.vasMeas_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas_Sheet1.Columns.Get(4).Width = 44.0!
        Me.vasMeas_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.vasMeas_Sheet1.Columns.Get(5).Label = "DP"
        Me.vasMeas_Sheet1.Columns.Get(5).Locked = True
        Me.vasMeas_Sheet1.Columns.Get(5).Resizable = True
        Me.vasMeas_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas_Sheet1.Columns.Get(5).Width = 54.0!
        TextCellType20.MaxLength = 60
        Me.vasMeas_Sheet1.Columns.Get(6).CellType = TextCellType20
        Me.vasMeas_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.vasMeas_Sheet1.Columns.Get(6).Locked = True
        Me.vasMeas_Sheet1.Columns.Get(6).Resizable = True
        Me.vasMeas_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas_Sheet1.Columns.Get(6).Width = 90.0!
        TextCellType21.MaxLength = 60
        Me.vasMeas_Sheet1.Columns.Get(7).CellType = TextCellType21
        Me.vasMeas_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.vasMeas_Sheet1.Columns.Get(7).Locked = True
        Me.vasMeas_Sheet1.Columns.Get(7).Resizable = True
        Me.vasMeas_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas_Sheet1.Columns.Get(7).Width = 96.0!
        Me.vasMeas_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.vasMeas_Sheet1.Columns.Get(8).Locked = True
        Me.vasMeas_Sheet1.Columns.Get(8).Resizable = True
        Me.vasMeas_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas_Sheet1.Columns.Get(8).Width = 66.0!
        Me.vasMeas_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.White
        Me.vasMeas_Sheet1.Columns.Get(9).CellType = CheckBoxCellType4
        Me.vasMeas_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas_Sheet1.Columns.Get(9).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.vasMeas_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasMeas_Sheet1.Columns.Get(9).Locked = False
        Me.vasMeas_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas_Sheet1.Columns.Get(9).Width = 80.0!
        Me.vasMeas_Sheet1.Columns.Get(10).CellType = TextCellType22
        Me.vasMeas_Sheet1.Columns.Get(10).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMeas_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.vasMeas_Sheet1.Columns.Get(10).Resizable = True
        Me.vasMeas_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMeas_Sheet1.Columns.Get(10).Width = 160.0!
        Me.vasMeas_Sheet1.Columns.Get(11).Visible = False
        Me.vasMeas_Sheet1.Columns.Get(12).Visible = False
        TextCellType23.MaxLength = 60
        Me.vasMeas_Sheet1.DefaultStyle.CellType = TextCellType23
        Me.vasMeas_Sheet1.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.vasMeas_Sheet1.DefaultStyle.Locked = False
        Me.vasMeas_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.vasMeas_Sheet1.FrozenColumnCount = 1
        Me.vasMeas_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.vasMeas_Sheet1.RowHeader.Columns.Get(0).Width = 39.0!
        Me.vasMeas_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.vasMeas_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.vasMeas_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.vasMeas_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.vasMeas_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.vasMeas_Sheet1.Rows.Default.Resizable = False
        Me.vasMeas_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.vasMeas_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.vasMeas_Sheet1.SheetCornerStyle.Locked = False
        Me.vasMeas_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.vasMeas_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.vasMeas.SetViewportLeftColumn(0, 0, 1)
        Me.vasMeas.SetActiveViewport(0, 0, -1)
        '
        'picPreview
        '
        Me.picPreview.AccessibleDescription = resources.GetString("picPreview.AccessibleDescription")
        Me.picPreview.AccessibleName = resources.GetString("picPreview.AccessibleName")
        Me.picPreview.Anchor = CType(resources.GetObject("picPreview.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picPreview.BackgroundImage = CType(resources.GetObject("picPreview.BackgroundImage"), System.Drawing.Image)
        Me.picPreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPreview.Dock = CType(resources.GetObject("picPreview.Dock"), System.Windows.Forms.DockStyle)
        Me.picPreview.Enabled = CType(resources.GetObject("picPreview.Enabled"), Boolean)
        Me.picPreview.Font = CType(resources.GetObject("picPreview.Font"), System.Drawing.Font)
        Me.picPreview.Image = CType(resources.GetObject("picPreview.Image"), System.Drawing.Image)
        Me.picPreview.ImeMode = CType(resources.GetObject("picPreview.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picPreview.Location = CType(resources.GetObject("picPreview.Location"), System.Drawing.Point)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.RightToLeft = CType(resources.GetObject("picPreview.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picPreview.Size = CType(resources.GetObject("picPreview.Size"), System.Drawing.Size)
        Me.picPreview.SizeMode = CType(resources.GetObject("picPreview.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picPreview.TabIndex = CType(resources.GetObject("picPreview.TabIndex"), Integer)
        Me.picPreview.TabStop = False
        Me.picPreview.Text = resources.GetString("picPreview.Text")
        Me.picPreview.Visible = CType(resources.GetObject("picPreview.Visible"), Boolean)
        '
        'tmrKick
        '
        Me.tmrKick.Interval = 50
        '
        'frmDspPatient
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.pnlMainDown)
        Me.Controls.Add(Me.tlbMeasData)
        Me.Controls.Add(Me.sptCenter)
        Me.Controls.Add(Me.pnlMainUp)
        Me.Controls.Add(Me.sptLeft)
        Me.Controls.Add(Me.pnlMain)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmDspPatient"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMainUp.ResumeLayout(False)
        Me.pnlUpRight.ResumeLayout(False)
        Me.tabPatient.ResumeLayout(False)
        Me.tabPagePatient1.ResumeLayout(False)
        Me.tabPagePatient2.ResumeLayout(False)
        Me.tabPageMeas.ResumeLayout(False)
        Me.pnlUpLeft.ResumeLayout(False)
        Me.pnlSprds.ResumeLayout(False)
        CType(Me.vasPatient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vasPatient_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vasHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vasHistory_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBtns.ResumeLayout(False)
        Me.pnlMainDown.ResumeLayout(False)
        CType(Me.vasMeas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vasMeas_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
