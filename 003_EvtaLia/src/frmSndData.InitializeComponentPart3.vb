Partial Public Class frmSndData
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSndData))
        Dim CellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lblStatus)
        Me.TabPage3.Controls.Add(Me.picImage)
        Me.TabPage3.Dock = CType(resources.GetObject("TabPage3.Dock"), System.Windows.Forms.DockStyle)
        Me.TabPage3.Enabled = CType(resources.GetObject("TabPage3.Enabled"), Boolean)
        Me.TabPage3.Font = CType(resources.GetObject("TabPage3.Font"), System.Drawing.Font)
        Me.TabPage3.ImageIndex = CType(resources.GetObject("TabPage3.ImageIndex"), Integer)
        Me.TabPage3.ImeMode = CType(resources.GetObject("TabPage3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabPage3.Location = CType(resources.GetObject("TabPage3.Location"), System.Drawing.Point)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.RightToLeft = CType(resources.GetObject("TabPage3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabPage3.Size = CType(resources.GetObject("TabPage3.Size"), System.Drawing.Size)
        Me.TabPage3.TabIndex = CType(resources.GetObject("TabPage3.TabIndex"), Integer)
        Me.TabPage3.Text = resources.GetString("TabPage3.Text")
        Me.TabPage3.ToolTipText = resources.GetString("TabPage3.ToolTipText")
        Me.TabPage3.Visible = CType(resources.GetObject("TabPage3.Visible"), Boolean)
        '
        'btnSndCancel
        '
        Me.btnSndCancel.AccessibleDescription = resources.GetString("btnSndCancel.AccessibleDescription")
        Me.btnSndCancel.AccessibleName = resources.GetString("btnSndCancel.AccessibleName")
        Me.btnSndCancel.Anchor = CType(resources.GetObject("btnSndCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnSndCancel.BackgroundImage = CType(resources.GetObject("btnSndCancel.BackgroundImage"), System.Drawing.Image)
        Me.btnSndCancel.Dock = CType(resources.GetObject("btnSndCancel.Dock"), System.Windows.Forms.DockStyle)
        Me.btnSndCancel.Enabled = CType(resources.GetObject("btnSndCancel.Enabled"), Boolean)
        Me.btnSndCancel.FlatStyle = CType(resources.GetObject("btnSndCancel.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnSndCancel.Font = CType(resources.GetObject("btnSndCancel.Font"), System.Drawing.Font)
        Me.btnSndCancel.Image = CType(resources.GetObject("btnSndCancel.Image"), System.Drawing.Image)
        Me.btnSndCancel.ImageAlign = CType(resources.GetObject("btnSndCancel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnSndCancel.ImageIndex = CType(resources.GetObject("btnSndCancel.ImageIndex"), Integer)
        Me.btnSndCancel.ImeMode = CType(resources.GetObject("btnSndCancel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnSndCancel.Location = CType(resources.GetObject("btnSndCancel.Location"), System.Drawing.Point)
        Me.btnSndCancel.Name = "btnSndCancel"
        Me.btnSndCancel.RightToLeft = CType(resources.GetObject("btnSndCancel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnSndCancel.Size = CType(resources.GetObject("btnSndCancel.Size"), System.Drawing.Size)
        Me.btnSndCancel.TabIndex = CType(resources.GetObject("btnSndCancel.TabIndex"), Integer)
        Me.btnSndCancel.TabStop = False
        Me.btnSndCancel.Text = resources.GetString("btnSndCancel.Text")
        Me.btnSndCancel.TextAlign = CType(resources.GetObject("btnSndCancel.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnSndCancel.Visible = CType(resources.GetObject("btnSndCancel.Visible"), Boolean)
        '
        'btnSndRetry
        '
        Me.btnSndRetry.AccessibleDescription = resources.GetString("btnSndRetry.AccessibleDescription")
        Me.btnSndRetry.AccessibleName = resources.GetString("btnSndRetry.AccessibleName")
        Me.btnSndRetry.Anchor = CType(resources.GetObject("btnSndRetry.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnSndRetry.BackgroundImage = CType(resources.GetObject("btnSndRetry.BackgroundImage"), System.Drawing.Image)
        Me.btnSndRetry.Dock = CType(resources.GetObject("btnSndRetry.Dock"), System.Windows.Forms.DockStyle)
        Me.btnSndRetry.Enabled = CType(resources.GetObject("btnSndRetry.Enabled"), Boolean)
        Me.btnSndRetry.FlatStyle = CType(resources.GetObject("btnSndRetry.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnSndRetry.Font = CType(resources.GetObject("btnSndRetry.Font"), System.Drawing.Font)
        Me.btnSndRetry.Image = CType(resources.GetObject("btnSndRetry.Image"), System.Drawing.Image)
        Me.btnSndRetry.ImageAlign = CType(resources.GetObject("btnSndRetry.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnSndRetry.ImageIndex = CType(resources.GetObject("btnSndRetry.ImageIndex"), Integer)
        Me.btnSndRetry.ImeMode = CType(resources.GetObject("btnSndRetry.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnSndRetry.Location = CType(resources.GetObject("btnSndRetry.Location"), System.Drawing.Point)
        Me.btnSndRetry.Name = "btnSndRetry"
        Me.btnSndRetry.RightToLeft = CType(resources.GetObject("btnSndRetry.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnSndRetry.Size = CType(resources.GetObject("btnSndRetry.Size"), System.Drawing.Size)
        Me.btnSndRetry.TabIndex = CType(resources.GetObject("btnSndRetry.TabIndex"), Integer)
        Me.btnSndRetry.TabStop = False
        Me.btnSndRetry.Text = resources.GetString("btnSndRetry.Text")
        Me.btnSndRetry.TextAlign = CType(resources.GetObject("btnSndRetry.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnSndRetry.Visible = CType(resources.GetObject("btnSndRetry.Visible"), Boolean)
        '
        'lblStatus
        '
        Me.lblStatus.AccessibleDescription = resources.GetString("lblStatus.AccessibleDescription")
        Me.lblStatus.AccessibleName = resources.GetString("lblStatus.AccessibleName")
        Me.lblStatus.Anchor = CType(resources.GetObject("lblStatus.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = CType(resources.GetObject("lblStatus.AutoSize"), Boolean)
        Me.lblStatus.Dock = CType(resources.GetObject("lblStatus.Dock"), System.Windows.Forms.DockStyle)
        Me.lblStatus.Enabled = CType(resources.GetObject("lblStatus.Enabled"), Boolean)
        Me.lblStatus.Font = CType(resources.GetObject("lblStatus.Font"), System.Drawing.Font)
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Image = CType(resources.GetObject("lblStatus.Image"), System.Drawing.Image)
        Me.lblStatus.ImageAlign = CType(resources.GetObject("lblStatus.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblStatus.ImageIndex = CType(resources.GetObject("lblStatus.ImageIndex"), Integer)
        Me.lblStatus.ImeMode = CType(resources.GetObject("lblStatus.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblStatus.Location = CType(resources.GetObject("lblStatus.Location"), System.Drawing.Point)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = CType(resources.GetObject("lblStatus.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblStatus.Size = CType(resources.GetObject("lblStatus.Size"), System.Drawing.Size)
        Me.lblStatus.TabIndex = CType(resources.GetObject("lblStatus.TabIndex"), Integer)
        Me.lblStatus.Text = resources.GetString("lblStatus.Text")
        Me.lblStatus.TextAlign = CType(resources.GetObject("lblStatus.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblStatus.Visible = CType(resources.GetObject("lblStatus.Visible"), Boolean)
        '
        'picImage
        '
        Me.picImage.AccessibleDescription = resources.GetString("picImage.AccessibleDescription")
        Me.picImage.AccessibleName = resources.GetString("picImage.AccessibleName")
        Me.picImage.Anchor = CType(resources.GetObject("picImage.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picImage.BackgroundImage = CType(resources.GetObject("picImage.BackgroundImage"), System.Drawing.Image)
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picImage.Dock = CType(resources.GetObject("picImage.Dock"), System.Windows.Forms.DockStyle)
        Me.picImage.Enabled = CType(resources.GetObject("picImage.Enabled"), Boolean)
        Me.picImage.Font = CType(resources.GetObject("picImage.Font"), System.Drawing.Font)
        Me.picImage.Image = CType(resources.GetObject("picImage.Image"), System.Drawing.Image)
        Me.picImage.ImeMode = CType(resources.GetObject("picImage.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picImage.Location = CType(resources.GetObject("picImage.Location"), System.Drawing.Point)
        Me.picImage.Name = "picImage"
        Me.picImage.RightToLeft = CType(resources.GetObject("picImage.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picImage.Size = CType(resources.GetObject("picImage.Size"), System.Drawing.Size)
        Me.picImage.SizeMode = CType(resources.GetObject("picImage.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picImage.TabIndex = CType(resources.GetObject("picImage.TabIndex"), Integer)
        Me.picImage.TabStop = False
        Me.picImage.Text = resources.GetString("picImage.Text")
        Me.picImage.Visible = CType(resources.GetObject("picImage.Visible"), Boolean)
        '
        'TabPage5
        '
        Me.TabPage5.AccessibleDescription = resources.GetString("TabPage5.AccessibleDescription")
        Me.TabPage5.AccessibleName = resources.GetString("TabPage5.AccessibleName")
        Me.TabPage5.Anchor = CType(resources.GetObject("TabPage5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabPage5.AutoScroll = CType(resources.GetObject("TabPage5.AutoScroll"), Boolean)
        Me.TabPage5.AutoScrollMargin = CType(resources.GetObject("TabPage5.AutoScrollMargin"), System.Drawing.Size)
        Me.TabPage5.AutoScrollMinSize = CType(resources.GetObject("TabPage5.AutoScrollMinSize"), System.Drawing.Size)
        Me.TabPage5.BackgroundImage = CType(resources.GetObject("TabPage5.BackgroundImage"), System.Drawing.Image)
        Me.TabPage5.Controls.Add(Me.lblMeasDetail1)
        Me.TabPage5.Controls.Add(Me.rdBtnMode2)
        Me.TabPage5.Controls.Add(Me.lblMeasDetail3)
        Me.TabPage5.Controls.Add(Me.lblMeasDetail2)
        Me.TabPage5.Controls.Add(Me.rdBtnMode1)
        Me.TabPage5.Controls.Add(Me.rdBtnMode3)
        Me.TabPage5.Controls.Add(Me.grpBoxFree)
        Me.TabPage5.Dock = CType(resources.GetObject("TabPage5.Dock"), System.Windows.Forms.DockStyle)
        Me.TabPage5.Enabled = CType(resources.GetObject("TabPage5.Enabled"), Boolean)
        Me.TabPage5.Font = CType(resources.GetObject("TabPage5.Font"), System.Drawing.Font)
        Me.TabPage5.ImageIndex = CType(resources.GetObject("TabPage5.ImageIndex"), Integer)
        Me.TabPage5.ImeMode = CType(resources.GetObject("TabPage5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabPage5.Location = CType(resources.GetObject("TabPage5.Location"), System.Drawing.Point)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.RightToLeft = CType(resources.GetObject("TabPage5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabPage5.Size = CType(resources.GetObject("TabPage5.Size"), System.Drawing.Size)
        Me.TabPage5.TabIndex = CType(resources.GetObject("TabPage5.TabIndex"), Integer)
        Me.TabPage5.Text = resources.GetString("TabPage5.Text")
        Me.TabPage5.ToolTipText = resources.GetString("TabPage5.ToolTipText")
        Me.TabPage5.Visible = CType(resources.GetObject("TabPage5.Visible"), Boolean)
        '
        'lblMeasDetail1
        '
        Me.lblMeasDetail1.AccessibleDescription = resources.GetString("lblMeasDetail1.AccessibleDescription")
        Me.lblMeasDetail1.AccessibleName = resources.GetString("lblMeasDetail1.AccessibleName")
        Me.lblMeasDetail1.Anchor = CType(resources.GetObject("lblMeasDetail1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblMeasDetail1.AutoSize = CType(resources.GetObject("lblMeasDetail1.AutoSize"), Boolean)
        Me.lblMeasDetail1.Dock = CType(resources.GetObject("lblMeasDetail1.Dock"), System.Windows.Forms.DockStyle)
        Me.lblMeasDetail1.Enabled = CType(resources.GetObject("lblMeasDetail1.Enabled"), Boolean)
        Me.lblMeasDetail1.Font = CType(resources.GetObject("lblMeasDetail1.Font"), System.Drawing.Font)
        Me.lblMeasDetail1.Image = CType(resources.GetObject("lblMeasDetail1.Image"), System.Drawing.Image)
        Me.lblMeasDetail1.ImageAlign = CType(resources.GetObject("lblMeasDetail1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblMeasDetail1.ImageIndex = CType(resources.GetObject("lblMeasDetail1.ImageIndex"), Integer)
        Me.lblMeasDetail1.ImeMode = CType(resources.GetObject("lblMeasDetail1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblMeasDetail1.Location = CType(resources.GetObject("lblMeasDetail1.Location"), System.Drawing.Point)
        Me.lblMeasDetail1.Name = "lblMeasDetail1"
        Me.lblMeasDetail1.RightToLeft = CType(resources.GetObject("lblMeasDetail1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblMeasDetail1.Size = CType(resources.GetObject("lblMeasDetail1.Size"), System.Drawing.Size)
        Me.lblMeasDetail1.TabIndex = CType(resources.GetObject("lblMeasDetail1.TabIndex"), Integer)
        Me.lblMeasDetail1.Text = resources.GetString("lblMeasDetail1.Text")
        Me.lblMeasDetail1.TextAlign = CType(resources.GetObject("lblMeasDetail1.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblMeasDetail1.Visible = CType(resources.GetObject("lblMeasDetail1.Visible"), Boolean)
        '
        'rdBtnMode2
        '
        Me.rdBtnMode2.AccessibleDescription = resources.GetString("rdBtnMode2.AccessibleDescription")
        Me.rdBtnMode2.AccessibleName = resources.GetString("rdBtnMode2.AccessibleName")
        Me.rdBtnMode2.Anchor = CType(resources.GetObject("rdBtnMode2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdBtnMode2.Appearance = CType(resources.GetObject("rdBtnMode2.Appearance"), System.Windows.Forms.Appearance)
        Me.rdBtnMode2.BackgroundImage = CType(resources.GetObject("rdBtnMode2.BackgroundImage"), System.Drawing.Image)
        Me.rdBtnMode2.CheckAlign = CType(resources.GetObject("rdBtnMode2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnMode2.Dock = CType(resources.GetObject("rdBtnMode2.Dock"), System.Windows.Forms.DockStyle)
        Me.rdBtnMode2.Enabled = CType(resources.GetObject("rdBtnMode2.Enabled"), Boolean)
        Me.rdBtnMode2.FlatStyle = CType(resources.GetObject("rdBtnMode2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdBtnMode2.Font = CType(resources.GetObject("rdBtnMode2.Font"), System.Drawing.Font)
        Me.rdBtnMode2.Image = CType(resources.GetObject("rdBtnMode2.Image"), System.Drawing.Image)
        Me.rdBtnMode2.ImageAlign = CType(resources.GetObject("rdBtnMode2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnMode2.ImageIndex = CType(resources.GetObject("rdBtnMode2.ImageIndex"), Integer)
        Me.rdBtnMode2.ImeMode = CType(resources.GetObject("rdBtnMode2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdBtnMode2.Location = CType(resources.GetObject("rdBtnMode2.Location"), System.Drawing.Point)
        Me.rdBtnMode2.Name = "rdBtnMode2"
        Me.rdBtnMode2.RightToLeft = CType(resources.GetObject("rdBtnMode2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdBtnMode2.Size = CType(resources.GetObject("rdBtnMode2.Size"), System.Drawing.Size)
        Me.rdBtnMode2.TabIndex = CType(resources.GetObject("rdBtnMode2.TabIndex"), Integer)
        Me.rdBtnMode2.Text = resources.GetString("rdBtnMode2.Text")
        Me.rdBtnMode2.TextAlign = CType(resources.GetObject("rdBtnMode2.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnMode2.Visible = CType(resources.GetObject("rdBtnMode2.Visible"), Boolean)
        '
        'lblMeasDetail3
        '
        Me.lblMeasDetail3.AccessibleDescription = resources.GetString("lblMeasDetail3.AccessibleDescription")
        Me.lblMeasDetail3.AccessibleName = resources.GetString("lblMeasDetail3.AccessibleName")
        Me.lblMeasDetail3.Anchor = CType(resources.GetObject("lblMeasDetail3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblMeasDetail3.AutoSize = CType(resources.GetObject("lblMeasDetail3.AutoSize"), Boolean)
        Me.lblMeasDetail3.Dock = CType(resources.GetObject("lblMeasDetail3.Dock"), System.Windows.Forms.DockStyle)
        Me.lblMeasDetail3.Enabled = CType(resources.GetObject("lblMeasDetail3.Enabled"), Boolean)
        Me.lblMeasDetail3.Font = CType(resources.GetObject("lblMeasDetail3.Font"), System.Drawing.Font)
        Me.lblMeasDetail3.Image = CType(resources.GetObject("lblMeasDetail3.Image"), System.Drawing.Image)
        Me.lblMeasDetail3.ImageAlign = CType(resources.GetObject("lblMeasDetail3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblMeasDetail3.ImageIndex = CType(resources.GetObject("lblMeasDetail3.ImageIndex"), Integer)
        Me.lblMeasDetail3.ImeMode = CType(resources.GetObject("lblMeasDetail3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblMeasDetail3.Location = CType(resources.GetObject("lblMeasDetail3.Location"), System.Drawing.Point)
        Me.lblMeasDetail3.Name = "lblMeasDetail3"
        Me.lblMeasDetail3.RightToLeft = CType(resources.GetObject("lblMeasDetail3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblMeasDetail3.Size = CType(resources.GetObject("lblMeasDetail3.Size"), System.Drawing.Size)
        Me.lblMeasDetail3.TabIndex = CType(resources.GetObject("lblMeasDetail3.TabIndex"), Integer)
        Me.lblMeasDetail3.Text = resources.GetString("lblMeasDetail3.Text")
        Me.lblMeasDetail3.TextAlign = CType(resources.GetObject("lblMeasDetail3.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblMeasDetail3.Visible = CType(resources.GetObject("lblMeasDetail3.Visible"), Boolean)
        '
        'lblMeasDetail2
        '
        Me.lblMeasDetail2.AccessibleDescription = resources.GetString("lblMeasDetail2.AccessibleDescription")
        Me.lblMeasDetail2.AccessibleName = resources.GetString("lblMeasDetail2.AccessibleName")
        Me.lblMeasDetail2.Anchor = CType(resources.GetObject("lblMeasDetail2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblMeasDetail2.AutoSize = CType(resources.GetObject("lblMeasDetail2.AutoSize"), Boolean)
        Me.lblMeasDetail2.Dock = CType(resources.GetObject("lblMeasDetail2.Dock"), System.Windows.Forms.DockStyle)
        Me.lblMeasDetail2.Enabled = CType(resources.GetObject("lblMeasDetail2.Enabled"), Boolean)
        Me.lblMeasDetail2.Font = CType(resources.GetObject("lblMeasDetail2.Font"), System.Drawing.Font)
        Me.lblMeasDetail2.Image = CType(resources.GetObject("lblMeasDetail2.Image"), System.Drawing.Image)
        Me.lblMeasDetail2.ImageAlign = CType(resources.GetObject("lblMeasDetail2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblMeasDetail2.ImageIndex = CType(resources.GetObject("lblMeasDetail2.ImageIndex"), Integer)
        Me.lblMeasDetail2.ImeMode = CType(resources.GetObject("lblMeasDetail2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblMeasDetail2.Location = CType(resources.GetObject("lblMeasDetail2.Location"), System.Drawing.Point)
        Me.lblMeasDetail2.Name = "lblMeasDetail2"
        Me.lblMeasDetail2.RightToLeft = CType(resources.GetObject("lblMeasDetail2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblMeasDetail2.Size = CType(resources.GetObject("lblMeasDetail2.Size"), System.Drawing.Size)
        Me.lblMeasDetail2.TabIndex = CType(resources.GetObject("lblMeasDetail2.TabIndex"), Integer)
        Me.lblMeasDetail2.Text = resources.GetString("lblMeasDetail2.Text")
        Me.lblMeasDetail2.TextAlign = CType(resources.GetObject("lblMeasDetail2.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblMeasDetail2.Visible = CType(resources.GetObject("lblMeasDetail2.Visible"), Boolean)
        '
        'rdBtnMode1
        '
        Me.rdBtnMode1.AccessibleDescription = resources.GetString("rdBtnMode1.AccessibleDescription")
        Me.rdBtnMode1.AccessibleName = resources.GetString("rdBtnMode1.AccessibleName")
        Me.rdBtnMode1.Anchor = CType(resources.GetObject("rdBtnMode1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdBtnMode1.Appearance = CType(resources.GetObject("rdBtnMode1.Appearance"), System.Windows.Forms.Appearance)
        Me.rdBtnMode1.BackgroundImage = CType(resources.GetObject("rdBtnMode1.BackgroundImage"), System.Drawing.Image)
        Me.rdBtnMode1.CheckAlign = CType(resources.GetObject("rdBtnMode1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnMode1.Dock = CType(resources.GetObject("rdBtnMode1.Dock"), System.Windows.Forms.DockStyle)
        Me.rdBtnMode1.Enabled = CType(resources.GetObject("rdBtnMode1.Enabled"), Boolean)
        Me.rdBtnMode1.FlatStyle = CType(resources.GetObject("rdBtnMode1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdBtnMode1.Font = CType(resources.GetObject("rdBtnMode1.Font"), System.Drawing.Font)
        Me.rdBtnMode1.Image = CType(resources.GetObject("rdBtnMode1.Image"), System.Drawing.Image)
        Me.rdBtnMode1.ImageAlign = CType(resources.GetObject("rdBtnMode1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnMode1.ImageIndex = CType(resources.GetObject("rdBtnMode1.ImageIndex"), Integer)
        Me.rdBtnMode1.ImeMode = CType(resources.GetObject("rdBtnMode1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdBtnMode1.Location = CType(resources.GetObject("rdBtnMode1.Location"), System.Drawing.Point)
        Me.rdBtnMode1.Name = "rdBtnMode1"
        Me.rdBtnMode1.RightToLeft = CType(resources.GetObject("rdBtnMode1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdBtnMode1.Size = CType(resources.GetObject("rdBtnMode1.Size"), System.Drawing.Size)
        Me.rdBtnMode1.TabIndex = CType(resources.GetObject("rdBtnMode1.TabIndex"), Integer)
        Me.rdBtnMode1.Text = resources.GetString("rdBtnMode1.Text")
        Me.rdBtnMode1.TextAlign = CType(resources.GetObject("rdBtnMode1.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnMode1.Visible = CType(resources.GetObject("rdBtnMode1.Visible"), Boolean)
        '
        'rdBtnMode3
        '
        Me.rdBtnMode3.AccessibleDescription = resources.GetString("rdBtnMode3.AccessibleDescription")
        Me.rdBtnMode3.AccessibleName = resources.GetString("rdBtnMode3.AccessibleName")
        Me.rdBtnMode3.Anchor = CType(resources.GetObject("rdBtnMode3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdBtnMode3.Appearance = CType(resources.GetObject("rdBtnMode3.Appearance"), System.Windows.Forms.Appearance)
        Me.rdBtnMode3.BackgroundImage = CType(resources.GetObject("rdBtnMode3.BackgroundImage"), System.Drawing.Image)
        Me.rdBtnMode3.CheckAlign = CType(resources.GetObject("rdBtnMode3.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnMode3.Dock = CType(resources.GetObject("rdBtnMode3.Dock"), System.Windows.Forms.DockStyle)
        Me.rdBtnMode3.Enabled = CType(resources.GetObject("rdBtnMode3.Enabled"), Boolean)
        Me.rdBtnMode3.FlatStyle = CType(resources.GetObject("rdBtnMode3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdBtnMode3.Font = CType(resources.GetObject("rdBtnMode3.Font"), System.Drawing.Font)
        Me.rdBtnMode3.Image = CType(resources.GetObject("rdBtnMode3.Image"), System.Drawing.Image)
        Me.rdBtnMode3.ImageAlign = CType(resources.GetObject("rdBtnMode3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnMode3.ImageIndex = CType(resources.GetObject("rdBtnMode3.ImageIndex"), Integer)
        Me.rdBtnMode3.ImeMode = CType(resources.GetObject("rdBtnMode3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdBtnMode3.Location = CType(resources.GetObject("rdBtnMode3.Location"), System.Drawing.Point)
        Me.rdBtnMode3.Name = "rdBtnMode3"
        Me.rdBtnMode3.RightToLeft = CType(resources.GetObject("rdBtnMode3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdBtnMode3.Size = CType(resources.GetObject("rdBtnMode3.Size"), System.Drawing.Size)
        Me.rdBtnMode3.TabIndex = CType(resources.GetObject("rdBtnMode3.TabIndex"), Integer)
        Me.rdBtnMode3.Text = resources.GetString("rdBtnMode3.Text")
        Me.rdBtnMode3.TextAlign = CType(resources.GetObject("rdBtnMode3.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnMode3.Visible = CType(resources.GetObject("rdBtnMode3.Visible"), Boolean)
        '
        'grpBoxFree
        '
        Me.grpBoxFree.AccessibleDescription = resources.GetString("grpBoxFree.AccessibleDescription")
        Me.grpBoxFree.AccessibleName = resources.GetString("grpBoxFree.AccessibleName")
        Me.grpBoxFree.Anchor = CType(resources.GetObject("grpBoxFree.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBoxFree.BackgroundImage = CType(resources.GetObject("grpBoxFree.BackgroundImage"), System.Drawing.Image)
        Me.grpBoxFree.Controls.Add(Me.chkUseMode)
        Me.grpBoxFree.Controls.Add(Me.vasTimeSet1)
        Me.grpBoxFree.Controls.Add(Me.cmbID)
        Me.grpBoxFree.Controls.Add(Me.cmbMode)
        Me.grpBoxFree.Controls.Add(Me.vasTimeSet2)
        Me.grpBoxFree.Dock = CType(resources.GetObject("grpBoxFree.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBoxFree.Enabled = CType(resources.GetObject("grpBoxFree.Enabled"), Boolean)
        Me.grpBoxFree.Font = CType(resources.GetObject("grpBoxFree.Font"), System.Drawing.Font)
        Me.grpBoxFree.ImeMode = CType(resources.GetObject("grpBoxFree.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBoxFree.Location = CType(resources.GetObject("grpBoxFree.Location"), System.Drawing.Point)
        Me.grpBoxFree.Name = "grpBoxFree"
        Me.grpBoxFree.RightToLeft = CType(resources.GetObject("grpBoxFree.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBoxFree.Size = CType(resources.GetObject("grpBoxFree.Size"), System.Drawing.Size)
        Me.grpBoxFree.TabIndex = CType(resources.GetObject("grpBoxFree.TabIndex"), Integer)
        Me.grpBoxFree.TabStop = False
        Me.grpBoxFree.Text = resources.GetString("grpBoxFree.Text")
        Me.grpBoxFree.Visible = CType(resources.GetObject("grpBoxFree.Visible"), Boolean)
        '
        'chkUseMode
        '
        Me.chkUseMode.AccessibleDescription = resources.GetString("chkUseMode.AccessibleDescription")
        Me.chkUseMode.AccessibleName = resources.GetString("chkUseMode.AccessibleName")
        Me.chkUseMode.Anchor = CType(resources.GetObject("chkUseMode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkUseMode.Appearance = CType(resources.GetObject("chkUseMode.Appearance"), System.Windows.Forms.Appearance)
        Me.chkUseMode.BackgroundImage = CType(resources.GetObject("chkUseMode.BackgroundImage"), System.Drawing.Image)
        Me.chkUseMode.CheckAlign = CType(resources.GetObject("chkUseMode.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkUseMode.Dock = CType(resources.GetObject("chkUseMode.Dock"), System.Windows.Forms.DockStyle)
        Me.chkUseMode.Enabled = CType(resources.GetObject("chkUseMode.Enabled"), Boolean)
        Me.chkUseMode.FlatStyle = CType(resources.GetObject("chkUseMode.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkUseMode.Font = CType(resources.GetObject("chkUseMode.Font"), System.Drawing.Font)
        Me.chkUseMode.Image = CType(resources.GetObject("chkUseMode.Image"), System.Drawing.Image)
        Me.chkUseMode.ImageAlign = CType(resources.GetObject("chkUseMode.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkUseMode.ImageIndex = CType(resources.GetObject("chkUseMode.ImageIndex"), Integer)
        Me.chkUseMode.ImeMode = CType(resources.GetObject("chkUseMode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkUseMode.Location = CType(resources.GetObject("chkUseMode.Location"), System.Drawing.Point)
        Me.chkUseMode.Name = "chkUseMode"
        Me.chkUseMode.RightToLeft = CType(resources.GetObject("chkUseMode.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkUseMode.Size = CType(resources.GetObject("chkUseMode.Size"), System.Drawing.Size)
        Me.chkUseMode.TabIndex = CType(resources.GetObject("chkUseMode.TabIndex"), Integer)
        Me.chkUseMode.Text = resources.GetString("chkUseMode.Text")
        Me.chkUseMode.TextAlign = CType(resources.GetObject("chkUseMode.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkUseMode.Visible = CType(resources.GetObject("chkUseMode.Visible"), Boolean)
        '
        'vasTimeSet1
        '
        Me.vasTimeSet1.About = "2.5.1013.2002"
        Me.vasTimeSet1.AccessibleDescription = resources.GetString("vasTimeSet1.AccessibleDescription")
        Me.vasTimeSet1.AccessibleName = resources.GetString("vasTimeSet1.AccessibleName")
        Me.vasTimeSet1.Anchor = CType(resources.GetObject("vasTimeSet1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.vasTimeSet1.BackColor = System.Drawing.SystemColors.Control
        Me.vasTimeSet1.BackgroundImage = CType(resources.GetObject("vasTimeSet1.BackgroundImage"), System.Drawing.Image)
        Me.vasTimeSet1.Dock = CType(resources.GetObject("vasTimeSet1.Dock"), System.Windows.Forms.DockStyle)
        Me.vasTimeSet1.EditModeReplace = True
        Me.vasTimeSet1.Enabled = CType(resources.GetObject("vasTimeSet1.Enabled"), Boolean)
        Me.vasTimeSet1.Font = CType(resources.GetObject("vasTimeSet1.Font"), System.Drawing.Font)
        Me.vasTimeSet1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.vasTimeSet1.ImeMode = CType(resources.GetObject("vasTimeSet1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.vasTimeSet1.Location = CType(resources.GetObject("vasTimeSet1.Location"), System.Drawing.Point)
        Me.vasTimeSet1.Name = "vasTimeSet1"
        Me.vasTimeSet1.RetainSelectionBlock = False
        Me.vasTimeSet1.RightToLeft = CType(resources.GetObject("vasTimeSet1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.vasTimeSet1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.vasTimeSet1_Sheet1})
        Me.vasTimeSet1.Size = CType(resources.GetObject("vasTimeSet1.Size"), System.Drawing.Size)
        Me.vasTimeSet1.TabIndex = CType(resources.GetObject("vasTimeSet1.TabIndex"), Integer)
        Me.vasTimeSet1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.vasTimeSet1.Visible = CType(resources.GetObject("vasTimeSet1.Visible"), Boolean)
        Me.vasTimeSet1_Sheet1.Reset()
        Me.vasTimeSet1_Sheet1.SheetName = "Sheet1"
        Me.vasTimeSet1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.vasTimeSet1_Sheet1.ColumnCount = 2
        Me.vasTimeSet1_Sheet1.RowCount = 6
        CellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType11.Items = New String() {"", "00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"}
        Me.vasTimeSet1_Sheet1.Columns.Get(0).CellType = CellType11
        Me.vasTimeSet1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.vasTimeSet1_Sheet1.Columns.Get(0).Resizable = False
        Me.vasTimeSet1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasTimeSet1_Sheet1.Columns.Get(0).Width = 80.0!
        CellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType8.Items = New String() {"OFF", "5", "10", "15", "20", "30", "60", "120"}
        CellType8.ListAlignment = FarPoint.Win.ListAlignment.Right
        Me.vasTimeSet1_Sheet1.Columns.Get(1).CellType = CellType8
        Me.vasTimeSet1_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.vasTimeSet1_Sheet1.Columns.Get(1).Locked = True
        Me.vasTimeSet1_Sheet1.Columns.Get(1).Resizable = False
        Me.vasTimeSet1_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasTimeSet1_Sheet1.Columns.Get(1).Width = 80.0!
        Me.vasTimeSet1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.vasTimeSet1_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasTimeSet1_Sheet1.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasTimeSet1_Sheet1.Rows.Get(1).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasTimeSet1_Sheet1.Rows.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasTimeSet1_Sheet1.Rows.Get(2).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasTimeSet1_Sheet1.Rows.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasTimeSet1_Sheet1.Rows.Get(3).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasTimeSet1_Sheet1.Rows.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasTimeSet1_Sheet1.Rows.Get(4).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasTimeSet1_Sheet1.Rows.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasTimeSet1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cmbID
        '
        Me.cmbID.AccessibleDescription = resources.GetString("cmbID.AccessibleDescription")
        Me.cmbID.AccessibleName = resources.GetString("cmbID.AccessibleName")
        Me.cmbID.Anchor = CType(resources.GetObject("cmbID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbID.BackgroundImage = CType(resources.GetObject("cmbID.BackgroundImage"), System.Drawing.Image)
        Me.cmbID.Dock = CType(resources.GetObject("cmbID.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID.Enabled = CType(resources.GetObject("cmbID.Enabled"), Boolean)
        Me.cmbID.Font = CType(resources.GetObject("cmbID.Font"), System.Drawing.Font)
        Me.cmbID.ImeMode = CType(resources.GetObject("cmbID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbID.IntegralHeight = CType(resources.GetObject("cmbID.IntegralHeight"), Boolean)
        Me.cmbID.ItemHeight = CType(resources.GetObject("cmbID.ItemHeight"), Integer)
        Me.cmbID.Location = CType(resources.GetObject("cmbID.Location"), System.Drawing.Point)
        Me.cmbID.MaxDropDownItems = CType(resources.GetObject("cmbID.MaxDropDownItems"), Integer)
        Me.cmbID.MaxLength = CType(resources.GetObject("cmbID.MaxLength"), Integer)
        Me.cmbID.Name = "cmbID"
        Me.cmbID.RightToLeft = CType(resources.GetObject("cmbID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbID.Size = CType(resources.GetObject("cmbID.Size"), System.Drawing.Size)
        Me.cmbID.TabIndex = CType(resources.GetObject("cmbID.TabIndex"), Integer)
        Me.cmbID.Text = resources.GetString("cmbID.Text")
        Me.cmbID.Visible = CType(resources.GetObject("cmbID.Visible"), Boolean)
        '
        'cmbMode
        '
        Me.cmbMode.AccessibleDescription = resources.GetString("cmbMode.AccessibleDescription")
        Me.cmbMode.AccessibleName = resources.GetString("cmbMode.AccessibleName")
        Me.cmbMode.Anchor = CType(resources.GetObject("cmbMode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbMode.BackgroundImage = CType(resources.GetObject("cmbMode.BackgroundImage"), System.Drawing.Image)
        Me.cmbMode.Dock = CType(resources.GetObject("cmbMode.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbMode.Enabled = CType(resources.GetObject("cmbMode.Enabled"), Boolean)
        Me.cmbMode.Font = CType(resources.GetObject("cmbMode.Font"), System.Drawing.Font)
        Me.cmbMode.ImeMode = CType(resources.GetObject("cmbMode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbMode.IntegralHeight = CType(resources.GetObject("cmbMode.IntegralHeight"), Boolean)
        Me.cmbMode.ItemHeight = CType(resources.GetObject("cmbMode.ItemHeight"), Integer)
        Me.cmbMode.Location = CType(resources.GetObject("cmbMode.Location"), System.Drawing.Point)
        Me.cmbMode.MaxDropDownItems = CType(resources.GetObject("cmbMode.MaxDropDownItems"), Integer)
        Me.cmbMode.MaxLength = CType(resources.GetObject("cmbMode.MaxLength"), Integer)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.RightToLeft = CType(resources.GetObject("cmbMode.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbMode.Size = CType(resources.GetObject("cmbMode.Size"), System.Drawing.Size)
        Me.cmbMode.TabIndex = CType(resources.GetObject("cmbMode.TabIndex"), Integer)
        Me.cmbMode.Text = resources.GetString("cmbMode.Text")
        Me.cmbMode.Visible = CType(resources.GetObject("cmbMode.Visible"), Boolean)
        '
        'vasTimeSet2
        '
        Me.vasTimeSet2.About = "2.5.1013.2002"
        Me.vasTimeSet2.AccessibleDescription = resources.GetString("vasTimeSet2.AccessibleDescription")
        Me.vasTimeSet2.AccessibleName = resources.GetString("vasTimeSet2.AccessibleName")
        Me.vasTimeSet2.Anchor = CType(resources.GetObject("vasTimeSet2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.vasTimeSet2.BackColor = System.Drawing.SystemColors.Control
        Me.vasTimeSet2.BackgroundImage = CType(resources.GetObject("vasTimeSet2.BackgroundImage"), System.Drawing.Image)
        Me.vasTimeSet2.Dock = CType(resources.GetObject("vasTimeSet2.Dock"), System.Windows.Forms.DockStyle)
        Me.vasTimeSet2.EditModeReplace = True
        Me.vasTimeSet2.Enabled = CType(resources.GetObject("vasTimeSet2.Enabled"), Boolean)
        Me.vasTimeSet2.Font = CType(resources.GetObject("vasTimeSet2.Font"), System.Drawing.Font)
    End Sub
End Class
