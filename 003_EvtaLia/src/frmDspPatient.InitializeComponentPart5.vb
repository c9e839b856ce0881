Option Strict Off
Option Explicit On 
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmDspPatient
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDspPatient))
        Dim cellCellType1 As New TextCellType
        Dim cellCellType2 As New TextCellType
        Dim cellCellType3 As New TextCellType
        Dim cellCellType4 As New TextCellType
        Dim cellCellType5 As New TextCellType
        Dim cellCellType6 As New TextCellType
        Dim cellCellType7 As New CheckBoxCellType
        Dim cellCellType8 As New TextCellType
        Dim cellCellType9 As New TextCellType
        Dim cellCellType10 As New TextCellType
        'lblFix108
        '
        lblFix108.ImageIndex = CType(resources.GetObject("lblFix108.ImageIndex"), Integer)
        lblFix108.ImeMode = CType(resources.GetObject("lblFix108.ImeMode"), System.Windows.Forms.ImeMode)
        lblFix108.Location = CType(resources.GetObject("lblFix108.Location"), System.Drawing.Point)
        lblFix108.Name = "lblFix108"
        lblFix108.RightToLeft = CType(resources.GetObject("lblFix108.RightToLeft"), System.Windows.Forms.RightToLeft)
        lblFix108.Size = CType(resources.GetObject("lblFix108.Size"), System.Drawing.Size)
        lblFix108.TabIndex = CType(resources.GetObject("lblFix108.TabIndex"), Integer)
        lblFix108.Text = resources.GetString("lblFix108.Text")
        lblFix108.TextAlign = CType(resources.GetObject("lblFix108.TextAlign"), System.Drawing.ContentAlignment)
        lblFix108.Visible = CType(resources.GetObject("lblFix108.Visible"), Boolean)
        'lblFix107
        '
        lblFix107.AccessibleDescription = resources.GetString("lblFix107.AccessibleDescription")
        lblFix107.AccessibleName = resources.GetString("lblFix107.AccessibleName")
        lblFix107.Anchor = CType(resources.GetObject("lblFix107.Anchor"), System.Windows.Forms.AnchorStyles)
        lblFix107.AutoSize = CType(resources.GetObject("lblFix107.AutoSize"), Boolean)
        lblFix107.Dock = CType(resources.GetObject("lblFix107.Dock"), System.Windows.Forms.DockStyle)
        lblFix107.Enabled = CType(resources.GetObject("lblFix107.Enabled"), Boolean)
        lblFix107.Font = CType(resources.GetObject("lblFix107.Font"), System.Drawing.Font)
        lblFix107.Image = CType(resources.GetObject("lblFix107.Image"), System.Drawing.Image)
        lblFix107.ImageAlign = CType(resources.GetObject("lblFix107.ImageAlign"), System.Drawing.ContentAlignment)
        lblFix107.ImageIndex = CType(resources.GetObject("lblFix107.ImageIndex"), Integer)
        lblFix107.ImeMode = CType(resources.GetObject("lblFix107.ImeMode"), System.Windows.Forms.ImeMode)
        lblFix107.Location = CType(resources.GetObject("lblFix107.Location"), System.Drawing.Point)
        lblFix107.Name = "lblFix107"
        lblFix107.RightToLeft = CType(resources.GetObject("lblFix107.RightToLeft"), System.Windows.Forms.RightToLeft)
        lblFix107.Size = CType(resources.GetObject("lblFix107.Size"), System.Drawing.Size)
        lblFix107.TabIndex = CType(resources.GetObject("lblFix107.TabIndex"), Integer)
        lblFix107.Text = resources.GetString("lblFix107.Text")
        lblFix107.TextAlign = CType(resources.GetObject("lblFix107.TextAlign"), System.Drawing.ContentAlignment)
        lblFix107.Visible = CType(resources.GetObject("lblFix107.Visible"), Boolean)
        'lblFix103
        '
        lblFix103.AccessibleDescription = resources.GetString("lblFix103.AccessibleDescription")
        lblFix103.AccessibleName = resources.GetString("lblFix103.AccessibleName")
        lblFix103.Anchor = CType(resources.GetObject("lblFix103.Anchor"), System.Windows.Forms.AnchorStyles)
        lblFix103.AutoSize = CType(resources.GetObject("lblFix103.AutoSize"), Boolean)
        lblFix103.Dock = CType(resources.GetObject("lblFix103.Dock"), System.Windows.Forms.DockStyle)
        lblFix103.Enabled = CType(resources.GetObject("lblFix103.Enabled"), Boolean)
        lblFix103.Font = CType(resources.GetObject("lblFix103.Font"), System.Drawing.Font)
        lblFix103.Image = CType(resources.GetObject("lblFix103.Image"), System.Drawing.Image)
        lblFix103.ImageAlign = CType(resources.GetObject("lblFix103.ImageAlign"), System.Drawing.ContentAlignment)
        lblFix103.ImageIndex = CType(resources.GetObject("lblFix103.ImageIndex"), Integer)
        lblFix103.ImeMode = CType(resources.GetObject("lblFix103.ImeMode"), System.Windows.Forms.ImeMode)
        lblFix103.Location = CType(resources.GetObject("lblFix103.Location"), System.Drawing.Point)
        lblFix103.Name = "lblFix103"
        lblFix103.RightToLeft = CType(resources.GetObject("lblFix103.RightToLeft"), System.Windows.Forms.RightToLeft)
        lblFix103.Size = CType(resources.GetObject("lblFix103.Size"), System.Drawing.Size)
        lblFix103.TabIndex = CType(resources.GetObject("lblFix103.TabIndex"), Integer)
        lblFix103.Text = resources.GetString("lblFix103.Text")
        lblFix103.TextAlign = CType(resources.GetObject("lblFix103.TextAlign"), System.Drawing.ContentAlignment)
        lblFix103.Visible = CType(resources.GetObject("lblFix103.Visible"), Boolean)
        'lblFix101
        '
        lblFix101.AccessibleDescription = resources.GetString("lblFix101.AccessibleDescription")
        lblFix101.AccessibleName = resources.GetString("lblFix101.AccessibleName")
        lblFix101.Anchor = CType(resources.GetObject("lblFix101.Anchor"), System.Windows.Forms.AnchorStyles)
        lblFix101.AutoSize = CType(resources.GetObject("lblFix101.AutoSize"), Boolean)
        lblFix101.Dock = CType(resources.GetObject("lblFix101.Dock"), System.Windows.Forms.DockStyle)
        lblFix101.Enabled = CType(resources.GetObject("lblFix101.Enabled"), Boolean)
        lblFix101.Font = CType(resources.GetObject("lblFix101.Font"), System.Drawing.Font)
        lblFix101.Image = CType(resources.GetObject("lblFix101.Image"), System.Drawing.Image)
        lblFix101.ImageAlign = CType(resources.GetObject("lblFix101.ImageAlign"), System.Drawing.ContentAlignment)
        lblFix101.ImageIndex = CType(resources.GetObject("lblFix101.ImageIndex"), Integer)
        lblFix101.ImeMode = CType(resources.GetObject("lblFix101.ImeMode"), System.Windows.Forms.ImeMode)
        lblFix101.Location = CType(resources.GetObject("lblFix101.Location"), System.Drawing.Point)
        lblFix101.Name = "lblFix101"
        lblFix101.RightToLeft = CType(resources.GetObject("lblFix101.RightToLeft"), System.Windows.Forms.RightToLeft)
        lblFix101.Size = CType(resources.GetObject("lblFix101.Size"), System.Drawing.Size)
        lblFix101.TabIndex = CType(resources.GetObject("lblFix101.TabIndex"), Integer)
        lblFix101.Text = resources.GetString("lblFix101.Text")
        lblFix101.TextAlign = CType(resources.GetObject("lblFix101.TextAlign"), System.Drawing.ContentAlignment)
        lblFix101.Visible = CType(resources.GetObject("lblFix101.Visible"), Boolean)
        'tlbPatient
        '
        tlbPatient.AccessibleDescription = resources.GetString("tlbPatient.AccessibleDescription")
        tlbPatient.AccessibleName = resources.GetString("tlbPatient.AccessibleName")
        tlbPatient.Anchor = CType(resources.GetObject("tlbPatient.Anchor"), System.Windows.Forms.AnchorStyles)
        tlbPatient.Appearance = CType(resources.GetObject("tlbPatient.Appearance"), System.Windows.Forms.ToolBarAppearance)
        tlbPatient.AutoSize = CType(resources.GetObject("tlbPatient.AutoSize"), Boolean)
        tlbPatient.BackgroundImage = CType(resources.GetObject("tlbPatient.BackgroundImage"), System.Drawing.Image)
        tlbPatient.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        tlbPatient.ButtonSize = CType(resources.GetObject("tlbPatient.ButtonSize"), System.Drawing.Size)
        tlbPatient.Dock = CType(resources.GetObject("tlbPatient.Dock"), System.Windows.Forms.DockStyle)
        tlbPatient.DropDownArrows = CType(resources.GetObject("tlbPatient.DropDownArrows"), Boolean)
        tlbPatient.Enabled = CType(resources.GetObject("tlbPatient.Enabled"), Boolean)
        tlbPatient.Font = CType(resources.GetObject("tlbPatient.Font"), System.Drawing.Font)
        tlbPatient.ImageList = Me.imgLstPerson
        tlbPatient.ImeMode = CType(resources.GetObject("tlbPatient.ImeMode"), System.Windows.Forms.ImeMode)
        tlbPatient.Location = CType(resources.GetObject("tlbPatient.Location"), System.Drawing.Point)
        tlbPatient.Name = "tlbPatient"
        tlbPatient.RightToLeft = CType(resources.GetObject("tlbPatient.RightToLeft"), System.Windows.Forms.RightToLeft)
        tlbPatient.ShowToolTips = CType(resources.GetObject("tlbPatient.ShowToolTips"), Boolean)
        tlbPatient.Size = CType(resources.GetObject("tlbPatient.Size"), System.Drawing.Size)
        tlbPatient.TabIndex = CType(resources.GetObject("tlbPatient.TabIndex"), Integer)
        tlbPatient.TextAlign = CType(resources.GetObject("tlbPatient.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        tlbPatient.Visible = CType(resources.GetObject("tlbPatient.Visible"), Boolean)
        tlbPatient.Wrappable = CType(resources.GetObject("tlbPatient.Wrappable"), Boolean)
        'imgLstPerson
        '
        Me.imgLstPerson.ImageSize = CType(resources.GetObject("imgLstPerson.ImageSize"), System.Drawing.Size)
        Me.imgLstPerson.ImageStream = CType(resources.GetObject("imgLstPerson.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstPerson.TransparentColor = System.Drawing.Color.Transparent
        'sptUpCenter
        '
        Me.sptUpCenter.AccessibleDescription = resources.GetString("sptUpCenter.AccessibleDescription")
        Me.sptUpCenter.AccessibleName = resources.GetString("sptUpCenter.AccessibleName")
        Me.sptUpCenter.Anchor = CType(resources.GetObject("sptUpCenter.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.sptUpCenter.BackColor = System.Drawing.SystemColors.ControlDark
        Me.sptUpCenter.BackgroundImage = CType(resources.GetObject("sptUpCenter.BackgroundImage"), System.Drawing.Image)
        Me.sptUpCenter.Dock = CType(resources.GetObject("sptUpCenter.Dock"), System.Windows.Forms.DockStyle)
        Me.sptUpCenter.Enabled = CType(resources.GetObject("sptUpCenter.Enabled"), Boolean)
        Me.sptUpCenter.Font = CType(resources.GetObject("sptUpCenter.Font"), System.Drawing.Font)
        Me.sptUpCenter.ImeMode = CType(resources.GetObject("sptUpCenter.ImeMode"), System.Windows.Forms.ImeMode)
        Me.sptUpCenter.Location = CType(resources.GetObject("sptUpCenter.Location"), System.Drawing.Point)
        Me.sptUpCenter.MinExtra = CType(resources.GetObject("sptUpCenter.MinExtra"), Integer)
        Me.sptUpCenter.MinSize = CType(resources.GetObject("sptUpCenter.MinSize"), Integer)
        Me.sptUpCenter.Name = "sptUpCenter"
        Me.sptUpCenter.RightToLeft = CType(resources.GetObject("sptUpCenter.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.sptUpCenter.Size = CType(resources.GetObject("sptUpCenter.Size"), System.Drawing.Size)
        Me.sptUpCenter.TabIndex = CType(resources.GetObject("sptUpCenter.TabIndex"), Integer)
        Me.sptUpCenter.TabStop = False
        Me.sptUpCenter.Visible = CType(resources.GetObject("sptUpCenter.Visible"), Boolean)
        'pnlUpLeft
        '
        Me.pnlUpLeft.AccessibleDescription = resources.GetString("pnlUpLeft.AccessibleDescription")
        Me.pnlUpLeft.AccessibleName = resources.GetString("pnlUpLeft.AccessibleName")
        Me.pnlUpLeft.Anchor = CType(resources.GetObject("pnlUpLeft.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pnlUpLeft.AutoScroll = CType(resources.GetObject("pnlUpLeft.AutoScroll"), Boolean)
        Me.pnlUpLeft.AutoScrollMargin = CType(resources.GetObject("pnlUpLeft.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlUpLeft.AutoScrollMinSize = CType(resources.GetObject("pnlUpLeft.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlUpLeft.BackgroundImage = CType(resources.GetObject("pnlUpLeft.BackgroundImage"), System.Drawing.Image)
        Me.pnlUpLeft.Controls.Add(Me.pnlSprds)
        Me.pnlUpLeft.Controls.Add(Me.pnlBtns)
        Me.pnlUpLeft.Dock = CType(resources.GetObject("pnlUpLeft.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlUpLeft.Enabled = CType(resources.GetObject("pnlUpLeft.Enabled"), Boolean)
        Me.pnlUpLeft.Font = CType(resources.GetObject("pnlUpLeft.Font"), System.Drawing.Font)
        Me.pnlUpLeft.ImeMode = CType(resources.GetObject("pnlUpLeft.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlUpLeft.Location = CType(resources.GetObject("pnlUpLeft.Location"), System.Drawing.Point)
        Me.pnlUpLeft.Name = "pnlUpLeft"
        Me.pnlUpLeft.RightToLeft = CType(resources.GetObject("pnlUpLeft.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlUpLeft.Size = CType(resources.GetObject("pnlUpLeft.Size"), System.Drawing.Size)
        Me.pnlUpLeft.TabIndex = CType(resources.GetObject("pnlUpLeft.TabIndex"), Integer)
        Me.pnlUpLeft.Text = resources.GetString("pnlUpLeft.Text")
        Me.pnlUpLeft.Visible = CType(resources.GetObject("pnlUpLeft.Visible"), Boolean)
        'pnlSprds
        '
        Me.pnlSprds.AccessibleDescription = resources.GetString("pnlSprds.AccessibleDescription")
        Me.pnlSprds.AccessibleName = resources.GetString("pnlSprds.AccessibleName")
        Me.pnlSprds.Anchor = CType(resources.GetObject("pnlSprds.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pnlSprds.AutoScroll = CType(resources.GetObject("pnlSprds.AutoScroll"), Boolean)
        Me.pnlSprds.AutoScrollMargin = CType(resources.GetObject("pnlSprds.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlSprds.AutoScrollMinSize = CType(resources.GetObject("pnlSprds.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlSprds.BackgroundImage = CType(resources.GetObject("pnlSprds.BackgroundImage"), System.Drawing.Image)
        Me.pnlSprds.Controls.Add(Me.vasPatient)
        Me.pnlSprds.Controls.Add(Me.vasHistory)
        Me.pnlSprds.Dock = CType(resources.GetObject("pnlSprds.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlSprds.Enabled = CType(resources.GetObject("pnlSprds.Enabled"), Boolean)
        Me.pnlSprds.Font = CType(resources.GetObject("pnlSprds.Font"), System.Drawing.Font)
        Me.pnlSprds.ImeMode = CType(resources.GetObject("pnlSprds.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlSprds.Location = CType(resources.GetObject("pnlSprds.Location"), System.Drawing.Point)
        Me.pnlSprds.Name = "pnlSprds"
        Me.pnlSprds.RightToLeft = CType(resources.GetObject("pnlSprds.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlSprds.Size = CType(resources.GetObject("pnlSprds.Size"), System.Drawing.Size)
        Me.pnlSprds.TabIndex = CType(resources.GetObject("pnlSprds.TabIndex"), Integer)
        Me.pnlSprds.Text = resources.GetString("pnlSprds.Text")
        Me.pnlSprds.Visible = CType(resources.GetObject("pnlSprds.Visible"), Boolean)
        'vasPatient
        '
        Me.vasPatient.About = "2.5.1013.2002"
        Me.vasPatient.AccessibleDescription = resources.GetString("vasPatient.AccessibleDescription")
        Me.vasPatient.AccessibleName = resources.GetString("vasPatient.AccessibleName")
        Me.vasPatient.Anchor = CType(resources.GetObject("vasPatient.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.vasPatient.BackColor = System.Drawing.SystemColors.Control
        Me.vasPatient.BackgroundImage = DirectCast(resources.GetObject("vasPatient.BackgroundImage"), System.Drawing.Image)
        Me.vasPatient.Dock = CType(resources.GetObject("vasPatient.Dock"), System.Windows.Forms.DockStyle)
        Me.vasPatient.Enabled = CType(resources.GetObject("vasPatient.Enabled"), Boolean)
        Me.vasPatient.Font = DirectCast(resources.GetObject("vasPatient.Font"), System.Drawing.Font)
        Me.vasPatient.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.vasPatient.ImeMode = CType(resources.GetObject("vasPatient.ImeMode"), System.Windows.Forms.ImeMode)
        Me.vasPatient.Location = CType(resources.GetObject("vasPatient.Location"), System.Drawing.Point)
        Me.vasPatient.Name = "vasPatient"
        Me.vasPatient.RightToLeft = CType(resources.GetObject("vasPatient.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.vasPatient.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Columns Or FarPoint.Win.Spread.SelectionBlockOptions.Rows
        Me.vasPatient.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.vasPatient_Sheet1})
        Me.vasPatient.Size = CType(resources.GetObject("vasPatient.Size"), System.Drawing.Size)
        Me.vasPatient.TabIndex = CType(resources.GetObject("vasPatient.TabIndex"), Integer)
        Me.vasPatient.Visible = CType(resources.GetObject("vasPatient.Visible"), Boolean)
        '
        'vasPatient_Sheet1
        '
        Me.vasPatient_Sheet1.Reset()
        Me.vasPatient_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.vasPatient_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.vasPatient_Sheet1.ColumnCount = 4
        Me.vasPatient_Sheet1.RowCount = 20
        Me.vasPatient_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.vasPatient_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.vasPatient_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.vasPatient_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        cellCellType1.MaxLength = 100
        Me.vasPatient_Sheet1.Columns.Get(0).CellType = cellCellType1
        Me.vasPatient_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasPatient_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.vasPatient_Sheet1.Columns.Get(0).Locked = True
        Me.vasPatient_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasPatient_Sheet1.Columns.Get(0).Width = 126.0!
        cellCellType2.MaxLength = 50
        Me.vasPatient_Sheet1.Columns.Get(1).CellType = cellCellType2
        Me.vasPatient_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasPatient_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.vasPatient_Sheet1.Columns.Get(1).Locked = True
        Me.vasPatient_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasPatient_Sheet1.Columns.Get(1).Width = 80.0!
        Me.vasPatient_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasPatient_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasPatient_Sheet1.Columns.Get(2).Locked = True
        Me.vasPatient_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasPatient_Sheet1.Columns.Get(2).Width = 54.0!
        Me.vasPatient_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasPatient_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasPatient_Sheet1.Columns.Get(3).Locked = True
        Me.vasPatient_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasPatient_Sheet1.Columns.Get(3).Width = 38.0!
        Me.vasPatient_Sheet1.DefaultStyle.Locked = False
        Me.vasPatient_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.vasPatient_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.vasPatient_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.vasPatient_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.vasPatient_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.vasPatient_Sheet1.Rows.Get(0).Height = 18.0!
        Me.vasPatient_Sheet1.Rows.Get(0).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(0).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(1).Height = 18.0!
        Me.vasPatient_Sheet1.Rows.Get(1).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(1).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(2).Height = 18.0!
        Me.vasPatient_Sheet1.Rows.Get(2).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(2).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(3).Height = 18.0!
        Me.vasPatient_Sheet1.Rows.Get(3).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(3).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(4).Height = 18.0!
        Me.vasPatient_Sheet1.Rows.Get(4).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(4).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(5).Height = 18.0!
        Me.vasPatient_Sheet1.Rows.Get(5).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(5).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(6).Height = 18.0!
        Me.vasPatient_Sheet1.Rows.Get(6).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(6).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(7).Height = 18.0!
        Me.vasPatient_Sheet1.Rows.Get(7).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(7).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(8).Height = 18.0!
        Me.vasPatient_Sheet1.Rows.Get(8).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(8).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(9).Height = 18.0!
        Me.vasPatient_Sheet1.Rows.Get(9).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(9).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(10).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(10).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(11).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(11).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(12).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(12).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(13).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(13).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(14).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(14).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(15).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(15).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(16).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(16).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(17).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(17).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(18).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(18).Resizable = False
        Me.vasPatient_Sheet1.Rows.Get(19).Locked = True
        Me.vasPatient_Sheet1.Rows.Get(19).Resizable = False
        Me.vasPatient_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.vasPatient_Sheet1.SheetCornerStyle.Locked = False
        Me.vasPatient_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.vasPatient_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'vasHistory
        '
        Me.vasHistory.About = "2.5.1013.2002"
        Me.vasHistory.AccessibleDescription = resources.GetString("vasHistory.AccessibleDescription")
        Me.vasHistory.AccessibleName = resources.GetString("vasHistory.AccessibleName")
        Me.vasHistory.Anchor = CType(resources.GetObject("vasHistory.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.vasHistory.BackColor = System.Drawing.SystemColors.Control
        Me.vasHistory.BackgroundImage = DirectCast(resources.GetObject("vasHistory.BackgroundImage"), System.Drawing.Image)
        Me.vasHistory.Dock = CType(resources.GetObject("vasHistory.Dock"), System.Windows.Forms.DockStyle)
        Me.vasHistory.EditModeReplace = True
        Me.vasHistory.Enabled = CType(resources.GetObject("vasHistory.Enabled"), Boolean)
        Me.vasHistory.Font = DirectCast(resources.GetObject("vasHistory.Font"), System.Drawing.Font)
        Me.vasHistory.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.vasHistory.ImeMode = CType(resources.GetObject("vasHistory.ImeMode"), System.Windows.Forms.ImeMode)
        Me.vasHistory.Location = CType(resources.GetObject("vasHistory.Location"), System.Drawing.Point)
        Me.vasHistory.Name = "vasHistory"
        Me.vasHistory.RightToLeft = CType(resources.GetObject("vasHistory.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.vasHistory.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Rows
        Me.vasHistory.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.vasHistory_Sheet1})
        Me.vasHistory.Size = CType(resources.GetObject("vasHistory.Size"), System.Drawing.Size)
        Me.vasHistory.TabIndex = CType(resources.GetObject("vasHistory.TabIndex"), Integer)
        Me.vasHistory.Visible = CType(resources.GetObject("vasHistory.Visible"), Boolean)
        '
        'vasHistory_Sheet1
        '
        Me.vasHistory_Sheet1.Reset()
        Me.vasHistory_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.vasHistory_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.vasHistory_Sheet1.ColumnCount = 9
        Me.vasHistory_Sheet1.RowCount = 100
        Me.vasHistory_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.vasHistory_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "F"
        Me.vasHistory_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.vasHistory_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.vasHistory_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.vasHistory_Sheet1.ColumnHeader.Rows.Get(0).Height = 18.0!
        Me.vasHistory_Sheet1.Columns.Get(0).CellType = cellCellType3
        Me.vasHistory_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Columns.Get(0).Locked = True
        Me.vasHistory_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Columns.Get(0).Width = 106.0!
        Me.vasHistory_Sheet1.Columns.Get(1).CellType = cellCellType4
        Me.vasHistory_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.vasHistory_Sheet1.Columns.Get(1).Locked = True
        Me.vasHistory_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Columns.Get(1).Width = 72.0!
        Me.vasHistory_Sheet1.Columns.Get(2).CellType = cellCellType5
        Me.vasHistory_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Columns.Get(2).Locked = True
        Me.vasHistory_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Columns.Get(2).Width = 39.0!
        Me.vasHistory_Sheet1.Columns.Get(3).CellType = cellCellType6
        Me.vasHistory_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Columns.Get(3).Locked = True
        Me.vasHistory_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Columns.Get(3).Width = 39.0!
        Me.vasHistory_Sheet1.Columns.Get(4).CellType = cellCellType7
        Me.vasHistory_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Columns.Get(4).Locked = False
        Me.vasHistory_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Columns.Get(4).Width = 42.0!
        Me.vasHistory_Sheet1.Columns.Get(5).CellType = cellCellType8
        Me.vasHistory_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Columns.Get(5).Locked = True
        Me.vasHistory_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Columns.Get(5).Width = 36.0!
        Me.vasHistory_Sheet1.Columns.Get(6).CellType = cellCellType9
        Me.vasHistory_Sheet1.Columns.Get(6).Visible = False
        Me.vasHistory_Sheet1.Columns.Get(7).CellType = cellCellType10
        Me.vasHistory_Sheet1.Columns.Get(7).Visible = False
        Me.vasHistory_Sheet1.Columns.Get(8).Visible = False
        Me.vasHistory_Sheet1.DefaultStyle.Locked = False
        Me.vasHistory_Sheet1.FrozenColumnCount = 1
        Me.vasHistory_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.vasHistory_Sheet1.RowHeader.Cells.Get(0, 0).Locked = False
        Me.vasHistory_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.vasHistory_Sheet1.RowHeader.Columns.Get(0).Width = 30.0!
        Me.vasHistory_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.vasHistory_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.vasHistory_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.vasHistory_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(0).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(0).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(0).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(1).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(1).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(1).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(1).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(2).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(2).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(2).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(2).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(3).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(3).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(3).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(3).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(4).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(4).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(4).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(4).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(5).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(5).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(5).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(5).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(6).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(6).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(6).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(6).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(7).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(7).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(7).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(7).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(8).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(8).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(8).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(8).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(9).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(9).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(9).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(9).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(10).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(10).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(10).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(10).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(11).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(11).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(11).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(11).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(12).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(12).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(12).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(12).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(13).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(13).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(13).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(13).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(14).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(14).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(14).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(14).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(15).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(15).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(15).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(15).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(16).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(16).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(16).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(16).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(17).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(17).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(17).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(17).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(18).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(18).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(18).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(18).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(19).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(19).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(19).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(19).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(20).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(20).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(20).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(20).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(21).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(21).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(21).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(21).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(22).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(22).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(22).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(22).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(23).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(23).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(23).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(23).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(24).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(24).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(24).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(24).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(25).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(25).Height = 18.0!
        Me.vasHistory_Sheet1.Rows.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(25).Locked = False
        Me.vasHistory_Sheet1.Rows.Get(25).Resizable = False
        Me.vasHistory_Sheet1.Rows.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasHistory_Sheet1.Rows.Get(26).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasHistory_Sheet1.Rows.Get(26).Height = 18.0!
    End Sub

End Class
