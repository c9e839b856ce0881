Partial Public Class frmEntryPatient
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEntryPatient))
        '
        'tlbFolder
        '
        Me.tlbFolder.RightToLeft = CType(resources.GetObject("tlbFolder.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tlbFolder.ShowToolTips = CType(resources.GetObject("tlbFolder.ShowToolTips"), Boolean)
        Me.tlbFolder.Size = CType(resources.GetObject("tlbFolder.Size"), System.Drawing.Size)
        Me.tlbFolder.TabIndex = CType(resources.GetObject("tlbFolder.TabIndex"), Integer)
        Me.tlbFolder.TextAlign = CType(resources.GetObject("tlbFolder.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.tlbFolder.Visible = CType(resources.GetObject("tlbFolder.Visible"), Boolean)
        Me.tlbFolder.Wrappable = CType(resources.GetObject("tlbFolder.Wrappable"), Boolean)
        '
        'ToolBarButton0
        '
        Me.ToolBarButton0.Enabled = CType(resources.GetObject("ToolBarButton0.Enabled"), Boolean)
        Me.ToolBarButton0.ImageIndex = CType(resources.GetObject("ToolBarButton0.ImageIndex"), Integer)
        Me.ToolBarButton0.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton0.Text = resources.GetString("ToolBarButton0.Text")
        Me.ToolBarButton0.ToolTipText = resources.GetString("ToolBarButton0.ToolTipText")
        Me.ToolBarButton0.Visible = CType(resources.GetObject("ToolBarButton0.Visible"), Boolean)
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Enabled = CType(resources.GetObject("ToolBarButton1.Enabled"), Boolean)
        Me.ToolBarButton1.ImageIndex = CType(resources.GetObject("ToolBarButton1.ImageIndex"), Integer)
        Me.ToolBarButton1.Text = resources.GetString("ToolBarButton1.Text")
        Me.ToolBarButton1.ToolTipText = resources.GetString("ToolBarButton1.ToolTipText")
        Me.ToolBarButton1.Visible = CType(resources.GetObject("ToolBarButton1.Visible"), Boolean)
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Enabled = CType(resources.GetObject("ToolBarButton2.Enabled"), Boolean)
        Me.ToolBarButton2.ImageIndex = CType(resources.GetObject("ToolBarButton2.ImageIndex"), Integer)
        Me.ToolBarButton2.Text = resources.GetString("ToolBarButton2.Text")
        Me.ToolBarButton2.ToolTipText = resources.GetString("ToolBarButton2.ToolTipText")
        Me.ToolBarButton2.Visible = CType(resources.GetObject("ToolBarButton2.Visible"), Boolean)
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Enabled = CType(resources.GetObject("ToolBarButton3.Enabled"), Boolean)
        Me.ToolBarButton3.ImageIndex = CType(resources.GetObject("ToolBarButton3.ImageIndex"), Integer)
        Me.ToolBarButton3.Text = resources.GetString("ToolBarButton3.Text")
        Me.ToolBarButton3.ToolTipText = resources.GetString("ToolBarButton3.ToolTipText")
        Me.ToolBarButton3.Visible = CType(resources.GetObject("ToolBarButton3.Visible"), Boolean)
        '
        'imgLstTlbTree
        '
        Me.imgLstTlbTree.ImageSize = CType(resources.GetObject("imgLstTlbTree.ImageSize"), System.Drawing.Size)
        Me.imgLstTlbTree.ImageStream = CType(resources.GetObject("imgLstTlbTree.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstTlbTree.TransparentColor = System.Drawing.Color.Transparent
        '
        'trvGroup
        '
        Me.trvGroup.AccessibleDescription = resources.GetString("trvGroup.AccessibleDescription")
        Me.trvGroup.AccessibleName = resources.GetString("trvGroup.AccessibleName")
        Me.trvGroup.Anchor = CType(resources.GetObject("trvGroup.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.trvGroup.BackgroundImage = CType(resources.GetObject("trvGroup.BackgroundImage"), System.Drawing.Image)
        Me.trvGroup.ContextMenu = Me.ctxMnuGroup
        Me.trvGroup.Dock = CType(resources.GetObject("trvGroup.Dock"), System.Windows.Forms.DockStyle)
        Me.trvGroup.Enabled = CType(resources.GetObject("trvGroup.Enabled"), Boolean)
        Me.trvGroup.Font = CType(resources.GetObject("trvGroup.Font"), System.Drawing.Font)
        Me.trvGroup.HideSelection = False
        Me.trvGroup.ImageIndex = CType(resources.GetObject("trvGroup.ImageIndex"), Integer)
        Me.trvGroup.ImeMode = CType(resources.GetObject("trvGroup.ImeMode"), System.Windows.Forms.ImeMode)
        Me.trvGroup.Indent = CType(resources.GetObject("trvGroup.Indent"), Integer)
        Me.trvGroup.ItemHeight = CType(resources.GetObject("trvGroup.ItemHeight"), Integer)
        Me.trvGroup.Location = CType(resources.GetObject("trvGroup.Location"), System.Drawing.Point)
        Me.trvGroup.Name = "trvGroup"
        Me.trvGroup.RightToLeft = CType(resources.GetObject("trvGroup.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.trvGroup.SelectedImageIndex = CType(resources.GetObject("trvGroup.SelectedImageIndex"), Integer)
        Me.trvGroup.Size = CType(resources.GetObject("trvGroup.Size"), System.Drawing.Size)
        Me.trvGroup.TabIndex = CType(resources.GetObject("trvGroup.TabIndex"), Integer)
        Me.trvGroup.Text = resources.GetString("trvGroup.Text")
        Me.trvGroup.Visible = CType(resources.GetObject("trvGroup.Visible"), Boolean)
        '
        'ctxMnuGroup
        '
        Me.ctxMnuGroup.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3})
        Me.ctxMnuGroup.RightToLeft = CType(resources.GetObject("ctxMnuGroup.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem1
        '
        Me.MenuItem1.Enabled = CType(resources.GetObject("MenuItem1.Enabled"), Boolean)
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Shortcut = CType(resources.GetObject("MenuItem1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem1.ShowShortcut = CType(resources.GetObject("MenuItem1.ShowShortcut"), Boolean)
        Me.MenuItem1.Text = resources.GetString("MenuItem1.Text")
        Me.MenuItem1.Visible = CType(resources.GetObject("MenuItem1.Visible"), Boolean)
        '
        'MenuItem2
        '
        Me.MenuItem2.Enabled = CType(resources.GetObject("MenuItem2.Enabled"), Boolean)
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Shortcut = CType(resources.GetObject("MenuItem2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem2.ShowShortcut = CType(resources.GetObject("MenuItem2.ShowShortcut"), Boolean)
        Me.MenuItem2.Text = resources.GetString("MenuItem2.Text")
        Me.MenuItem2.Visible = CType(resources.GetObject("MenuItem2.Visible"), Boolean)
        '
        'MenuItem3
        '
        Me.MenuItem3.Enabled = CType(resources.GetObject("MenuItem3.Enabled"), Boolean)
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Shortcut = CType(resources.GetObject("MenuItem3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem3.ShowShortcut = CType(resources.GetObject("MenuItem3.ShowShortcut"), Boolean)
        Me.MenuItem3.Text = resources.GetString("MenuItem3.Text")
        Me.MenuItem3.Visible = CType(resources.GetObject("MenuItem3.Visible"), Boolean)
        '
        'tabPg2
        '
        Me.tabPg2.AccessibleDescription = resources.GetString("tabPg2.AccessibleDescription")
        Me.tabPg2.AccessibleName = resources.GetString("tabPg2.AccessibleName")
        Me.tabPg2.Anchor = CType(resources.GetObject("tabPg2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tabPg2.AutoScroll = CType(resources.GetObject("tabPg2.AutoScroll"), Boolean)
        Me.tabPg2.AutoScrollMargin = CType(resources.GetObject("tabPg2.AutoScrollMargin"), System.Drawing.Size)
        Me.tabPg2.AutoScrollMinSize = CType(resources.GetObject("tabPg2.AutoScrollMinSize"), System.Drawing.Size)
        Me.tabPg2.BackgroundImage = CType(resources.GetObject("tabPg2.BackgroundImage"), System.Drawing.Image)
        Me.tabPg2.Controls.Add(Me.cmbID)
        Me.tabPg2.Controls.Add(Me.cmbMeasMode)
        Me.tabPg2.Controls.Add(Me.Label5)
        Me.tabPg2.Controls.Add(Me.Label3)
        Me.tabPg2.Controls.Add(Me.txtComment2)
        Me.tabPg2.Controls.Add(Me.lblFix99)
        Me.tabPg2.Controls.Add(Me.txtComment1)
        Me.tabPg2.Controls.Add(Me.txtMedicine)
        Me.tabPg2.Controls.Add(Me.lblFix10)
        Me.tabPg2.Controls.Add(Me.lblFix11)
        Me.tabPg2.Controls.Add(Me.txtPhysician)
        Me.tabPg2.Controls.Add(Me.lblFix7)
        Me.tabPg2.Controls.Add(Me.lblFix8)
        Me.tabPg2.Controls.Add(Me.lblFix9)
        Me.tabPg2.Controls.Add(Me.txtAddress)
        Me.tabPg2.Controls.Add(Me.txtPhone)
        Me.tabPg2.Controls.Add(Me.txtInsurance)
        Me.tabPg2.Controls.Add(Me.txtEmail)
        Me.tabPg2.Controls.Add(Me.lblFix6)
        Me.tabPg2.Controls.Add(Me.txtHeight)
        Me.tabPg2.Controls.Add(Me.txtWeight)
        Me.tabPg2.Controls.Add(Me.lblFix12)
        Me.tabPg2.Controls.Add(Me.lblFix13)
        Me.tabPg2.Dock = CType(resources.GetObject("tabPg2.Dock"), System.Windows.Forms.DockStyle)
        Me.tabPg2.Enabled = CType(resources.GetObject("tabPg2.Enabled"), Boolean)
        Me.tabPg2.Font = CType(resources.GetObject("tabPg2.Font"), System.Drawing.Font)
        Me.tabPg2.ImageIndex = CType(resources.GetObject("tabPg2.ImageIndex"), Integer)
        Me.tabPg2.ImeMode = CType(resources.GetObject("tabPg2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabPg2.Location = CType(resources.GetObject("tabPg2.Location"), System.Drawing.Point)
        Me.tabPg2.Name = "tabPg2"
        Me.tabPg2.RightToLeft = CType(resources.GetObject("tabPg2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabPg2.Size = CType(resources.GetObject("tabPg2.Size"), System.Drawing.Size)
        Me.tabPg2.TabIndex = CType(resources.GetObject("tabPg2.TabIndex"), Integer)
        Me.tabPg2.Text = resources.GetString("tabPg2.Text")
        Me.tabPg2.ToolTipText = resources.GetString("tabPg2.ToolTipText")
        Me.tabPg2.Visible = CType(resources.GetObject("tabPg2.Visible"), Boolean)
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
        'cmbMeasMode
        '
        Me.cmbMeasMode.AccessibleDescription = resources.GetString("cmbMeasMode.AccessibleDescription")
        Me.cmbMeasMode.AccessibleName = resources.GetString("cmbMeasMode.AccessibleName")
        Me.cmbMeasMode.Anchor = CType(resources.GetObject("cmbMeasMode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbMeasMode.BackgroundImage = CType(resources.GetObject("cmbMeasMode.BackgroundImage"), System.Drawing.Image)
        Me.cmbMeasMode.Dock = CType(resources.GetObject("cmbMeasMode.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbMeasMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeasMode.Enabled = CType(resources.GetObject("cmbMeasMode.Enabled"), Boolean)
        Me.cmbMeasMode.Font = CType(resources.GetObject("cmbMeasMode.Font"), System.Drawing.Font)
        Me.cmbMeasMode.ImeMode = CType(resources.GetObject("cmbMeasMode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbMeasMode.IntegralHeight = CType(resources.GetObject("cmbMeasMode.IntegralHeight"), Boolean)
        Me.cmbMeasMode.ItemHeight = CType(resources.GetObject("cmbMeasMode.ItemHeight"), Integer)
        Me.cmbMeasMode.Location = CType(resources.GetObject("cmbMeasMode.Location"), System.Drawing.Point)
        Me.cmbMeasMode.MaxDropDownItems = CType(resources.GetObject("cmbMeasMode.MaxDropDownItems"), Integer)
        Me.cmbMeasMode.MaxLength = CType(resources.GetObject("cmbMeasMode.MaxLength"), Integer)
        Me.cmbMeasMode.Name = "cmbMeasMode"
        Me.cmbMeasMode.RightToLeft = CType(resources.GetObject("cmbMeasMode.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbMeasMode.Size = CType(resources.GetObject("cmbMeasMode.Size"), System.Drawing.Size)
        Me.cmbMeasMode.TabIndex = CType(resources.GetObject("cmbMeasMode.TabIndex"), Integer)
        Me.cmbMeasMode.Text = resources.GetString("cmbMeasMode.Text")
        Me.cmbMeasMode.Visible = CType(resources.GetObject("cmbMeasMode.Visible"), Boolean)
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
        'Label3
        '
        Me.Label3.AccessibleDescription = resources.GetString("Label3.AccessibleDescription")
        Me.Label3.AccessibleName = resources.GetString("Label3.AccessibleName")
        Me.Label3.Anchor = CType(resources.GetObject("Label3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = CType(resources.GetObject("Label3.AutoSize"), Boolean)
        Me.Label3.Dock = CType(resources.GetObject("Label3.Dock"), System.Windows.Forms.DockStyle)
        Me.Label3.Enabled = CType(resources.GetObject("Label3.Enabled"), Boolean)
        Me.Label3.Font = CType(resources.GetObject("Label3.Font"), System.Drawing.Font)
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = CType(resources.GetObject("Label3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label3.ImageIndex = CType(resources.GetObject("Label3.ImageIndex"), Integer)
        Me.Label3.ImeMode = CType(resources.GetObject("Label3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.Point)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = CType(resources.GetObject("Label3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label3.Size = CType(resources.GetObject("Label3.Size"), System.Drawing.Size)
        Me.Label3.TabIndex = CType(resources.GetObject("Label3.TabIndex"), Integer)
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.TextAlign = CType(resources.GetObject("Label3.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label3.Visible = CType(resources.GetObject("Label3.Visible"), Boolean)
        '
        'txtComment2
        '
        Me.txtComment2.AccessibleDescription = resources.GetString("txtComment2.AccessibleDescription")
        Me.txtComment2.AccessibleName = resources.GetString("txtComment2.AccessibleName")
        Me.txtComment2.Anchor = CType(resources.GetObject("txtComment2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtComment2.AutoSize = CType(resources.GetObject("txtComment2.AutoSize"), Boolean)
        Me.txtComment2.BackgroundImage = CType(resources.GetObject("txtComment2.BackgroundImage"), System.Drawing.Image)
        Me.txtComment2.Dock = CType(resources.GetObject("txtComment2.Dock"), System.Windows.Forms.DockStyle)
        Me.txtComment2.Enabled = CType(resources.GetObject("txtComment2.Enabled"), Boolean)
        Me.txtComment2.Font = CType(resources.GetObject("txtComment2.Font"), System.Drawing.Font)
        Me.txtComment2.ImeMode = CType(resources.GetObject("txtComment2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtComment2.Location = CType(resources.GetObject("txtComment2.Location"), System.Drawing.Point)
        Me.txtComment2.MaxLength = CType(resources.GetObject("txtComment2.MaxLength"), Integer)
        Me.txtComment2.Multiline = CType(resources.GetObject("txtComment2.Multiline"), Boolean)
        Me.txtComment2.Name = "txtComment2"
        Me.txtComment2.PasswordChar = CType(resources.GetObject("txtComment2.PasswordChar"), Char)
        Me.txtComment2.RightToLeft = CType(resources.GetObject("txtComment2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtComment2.ScrollBars = CType(resources.GetObject("txtComment2.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtComment2.Size = CType(resources.GetObject("txtComment2.Size"), System.Drawing.Size)
        Me.txtComment2.TabIndex = CType(resources.GetObject("txtComment2.TabIndex"), Integer)
        Me.txtComment2.Text = resources.GetString("txtComment2.Text")
        Me.txtComment2.TextAlign = CType(resources.GetObject("txtComment2.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtComment2.Visible = CType(resources.GetObject("txtComment2.Visible"), Boolean)
        Me.txtComment2.WordWrap = CType(resources.GetObject("txtComment2.WordWrap"), Boolean)
        '
        'lblFix99
        '
        Me.lblFix99.AccessibleDescription = resources.GetString("lblFix99.AccessibleDescription")
        Me.lblFix99.AccessibleName = resources.GetString("lblFix99.AccessibleName")
        Me.lblFix99.Anchor = CType(resources.GetObject("lblFix99.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix99.AutoSize = CType(resources.GetObject("lblFix99.AutoSize"), Boolean)
        Me.lblFix99.Dock = CType(resources.GetObject("lblFix99.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix99.Enabled = CType(resources.GetObject("lblFix99.Enabled"), Boolean)
        Me.lblFix99.Font = CType(resources.GetObject("lblFix99.Font"), System.Drawing.Font)
        Me.lblFix99.Image = CType(resources.GetObject("lblFix99.Image"), System.Drawing.Image)
        Me.lblFix99.ImageAlign = CType(resources.GetObject("lblFix99.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix99.ImageIndex = CType(resources.GetObject("lblFix99.ImageIndex"), Integer)
        Me.lblFix99.ImeMode = CType(resources.GetObject("lblFix99.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix99.Location = CType(resources.GetObject("lblFix99.Location"), System.Drawing.Point)
        Me.lblFix99.Name = "lblFix99"
        Me.lblFix99.RightToLeft = CType(resources.GetObject("lblFix99.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix99.Size = CType(resources.GetObject("lblFix99.Size"), System.Drawing.Size)
        Me.lblFix99.TabIndex = CType(resources.GetObject("lblFix99.TabIndex"), Integer)
        Me.lblFix99.Text = resources.GetString("lblFix99.Text")
        Me.lblFix99.TextAlign = CType(resources.GetObject("lblFix99.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix99.Visible = CType(resources.GetObject("lblFix99.Visible"), Boolean)
        '
        'txtComment1
        '
        Me.txtComment1.AccessibleDescription = resources.GetString("txtComment1.AccessibleDescription")
        Me.txtComment1.AccessibleName = resources.GetString("txtComment1.AccessibleName")
        Me.txtComment1.Anchor = CType(resources.GetObject("txtComment1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtComment1.AutoSize = CType(resources.GetObject("txtComment1.AutoSize"), Boolean)
        Me.txtComment1.BackgroundImage = CType(resources.GetObject("txtComment1.BackgroundImage"), System.Drawing.Image)
        Me.txtComment1.Dock = CType(resources.GetObject("txtComment1.Dock"), System.Windows.Forms.DockStyle)
        Me.txtComment1.Enabled = CType(resources.GetObject("txtComment1.Enabled"), Boolean)
        Me.txtComment1.Font = CType(resources.GetObject("txtComment1.Font"), System.Drawing.Font)
        Me.txtComment1.ImeMode = CType(resources.GetObject("txtComment1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtComment1.Location = CType(resources.GetObject("txtComment1.Location"), System.Drawing.Point)
        Me.txtComment1.MaxLength = CType(resources.GetObject("txtComment1.MaxLength"), Integer)
        Me.txtComment1.Multiline = CType(resources.GetObject("txtComment1.Multiline"), Boolean)
        Me.txtComment1.Name = "txtComment1"
        Me.txtComment1.PasswordChar = CType(resources.GetObject("txtComment1.PasswordChar"), Char)
        Me.txtComment1.RightToLeft = CType(resources.GetObject("txtComment1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtComment1.ScrollBars = CType(resources.GetObject("txtComment1.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtComment1.Size = CType(resources.GetObject("txtComment1.Size"), System.Drawing.Size)
        Me.txtComment1.TabIndex = CType(resources.GetObject("txtComment1.TabIndex"), Integer)
        Me.txtComment1.Text = resources.GetString("txtComment1.Text")
        Me.txtComment1.TextAlign = CType(resources.GetObject("txtComment1.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtComment1.Visible = CType(resources.GetObject("txtComment1.Visible"), Boolean)
        Me.txtComment1.WordWrap = CType(resources.GetObject("txtComment1.WordWrap"), Boolean)
        '
        'txtMedicine
        '
        Me.txtMedicine.AccessibleDescription = resources.GetString("txtMedicine.AccessibleDescription")
        Me.txtMedicine.AccessibleName = resources.GetString("txtMedicine.AccessibleName")
        Me.txtMedicine.Anchor = CType(resources.GetObject("txtMedicine.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtMedicine.AutoSize = CType(resources.GetObject("txtMedicine.AutoSize"), Boolean)
        Me.txtMedicine.BackgroundImage = CType(resources.GetObject("txtMedicine.BackgroundImage"), System.Drawing.Image)
        Me.txtMedicine.Dock = CType(resources.GetObject("txtMedicine.Dock"), System.Windows.Forms.DockStyle)
        Me.txtMedicine.Enabled = CType(resources.GetObject("txtMedicine.Enabled"), Boolean)
        Me.txtMedicine.Font = CType(resources.GetObject("txtMedicine.Font"), System.Drawing.Font)
        Me.txtMedicine.ImeMode = CType(resources.GetObject("txtMedicine.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtMedicine.Location = CType(resources.GetObject("txtMedicine.Location"), System.Drawing.Point)
        Me.txtMedicine.MaxLength = CType(resources.GetObject("txtMedicine.MaxLength"), Integer)
        Me.txtMedicine.Multiline = CType(resources.GetObject("txtMedicine.Multiline"), Boolean)
        Me.txtMedicine.Name = "txtMedicine"
        Me.txtMedicine.PasswordChar = CType(resources.GetObject("txtMedicine.PasswordChar"), Char)
        Me.txtMedicine.RightToLeft = CType(resources.GetObject("txtMedicine.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtMedicine.ScrollBars = CType(resources.GetObject("txtMedicine.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtMedicine.Size = CType(resources.GetObject("txtMedicine.Size"), System.Drawing.Size)
        Me.txtMedicine.TabIndex = CType(resources.GetObject("txtMedicine.TabIndex"), Integer)
        Me.txtMedicine.Text = resources.GetString("txtMedicine.Text")
        Me.txtMedicine.TextAlign = CType(resources.GetObject("txtMedicine.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtMedicine.Visible = CType(resources.GetObject("txtMedicine.Visible"), Boolean)
        Me.txtMedicine.WordWrap = CType(resources.GetObject("txtMedicine.WordWrap"), Boolean)
        '
        'lblFix10
        '
        Me.lblFix10.AccessibleDescription = resources.GetString("lblFix10.AccessibleDescription")
        Me.lblFix10.AccessibleName = resources.GetString("lblFix10.AccessibleName")
        Me.lblFix10.Anchor = CType(resources.GetObject("lblFix10.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix10.AutoSize = CType(resources.GetObject("lblFix10.AutoSize"), Boolean)
        Me.lblFix10.Dock = CType(resources.GetObject("lblFix10.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix10.Enabled = CType(resources.GetObject("lblFix10.Enabled"), Boolean)
        Me.lblFix10.Font = CType(resources.GetObject("lblFix10.Font"), System.Drawing.Font)
        Me.lblFix10.Image = CType(resources.GetObject("lblFix10.Image"), System.Drawing.Image)
        Me.lblFix10.ImageAlign = CType(resources.GetObject("lblFix10.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix10.ImageIndex = CType(resources.GetObject("lblFix10.ImageIndex"), Integer)
        Me.lblFix10.ImeMode = CType(resources.GetObject("lblFix10.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix10.Location = CType(resources.GetObject("lblFix10.Location"), System.Drawing.Point)
        Me.lblFix10.Name = "lblFix10"
        Me.lblFix10.RightToLeft = CType(resources.GetObject("lblFix10.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix10.Size = CType(resources.GetObject("lblFix10.Size"), System.Drawing.Size)
        Me.lblFix10.TabIndex = CType(resources.GetObject("lblFix10.TabIndex"), Integer)
        Me.lblFix10.Text = resources.GetString("lblFix10.Text")
        Me.lblFix10.TextAlign = CType(resources.GetObject("lblFix10.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix10.Visible = CType(resources.GetObject("lblFix10.Visible"), Boolean)
        '
        'lblFix11
        '
        Me.lblFix11.AccessibleDescription = resources.GetString("lblFix11.AccessibleDescription")
        Me.lblFix11.AccessibleName = resources.GetString("lblFix11.AccessibleName")
        Me.lblFix11.Anchor = CType(resources.GetObject("lblFix11.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix11.AutoSize = CType(resources.GetObject("lblFix11.AutoSize"), Boolean)
        Me.lblFix11.Dock = CType(resources.GetObject("lblFix11.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix11.Enabled = CType(resources.GetObject("lblFix11.Enabled"), Boolean)
        Me.lblFix11.Font = CType(resources.GetObject("lblFix11.Font"), System.Drawing.Font)
        Me.lblFix11.Image = CType(resources.GetObject("lblFix11.Image"), System.Drawing.Image)
        Me.lblFix11.ImageAlign = CType(resources.GetObject("lblFix11.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix11.ImageIndex = CType(resources.GetObject("lblFix11.ImageIndex"), Integer)
        Me.lblFix11.ImeMode = CType(resources.GetObject("lblFix11.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix11.Location = CType(resources.GetObject("lblFix11.Location"), System.Drawing.Point)
        Me.lblFix11.Name = "lblFix11"
        Me.lblFix11.RightToLeft = CType(resources.GetObject("lblFix11.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix11.Size = CType(resources.GetObject("lblFix11.Size"), System.Drawing.Size)
        Me.lblFix11.TabIndex = CType(resources.GetObject("lblFix11.TabIndex"), Integer)
        Me.lblFix11.Text = resources.GetString("lblFix11.Text")
        Me.lblFix11.TextAlign = CType(resources.GetObject("lblFix11.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix11.Visible = CType(resources.GetObject("lblFix11.Visible"), Boolean)
        '
        'txtPhysician
        '
        Me.txtPhysician.AccessibleDescription = resources.GetString("txtPhysician.AccessibleDescription")
        Me.txtPhysician.AccessibleName = resources.GetString("txtPhysician.AccessibleName")
        Me.txtPhysician.Anchor = CType(resources.GetObject("txtPhysician.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPhysician.AutoSize = CType(resources.GetObject("txtPhysician.AutoSize"), Boolean)
        Me.txtPhysician.BackgroundImage = CType(resources.GetObject("txtPhysician.BackgroundImage"), System.Drawing.Image)
        Me.txtPhysician.Dock = CType(resources.GetObject("txtPhysician.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPhysician.Enabled = CType(resources.GetObject("txtPhysician.Enabled"), Boolean)
        Me.txtPhysician.Font = CType(resources.GetObject("txtPhysician.Font"), System.Drawing.Font)
        Me.txtPhysician.ImeMode = CType(resources.GetObject("txtPhysician.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPhysician.Location = CType(resources.GetObject("txtPhysician.Location"), System.Drawing.Point)
        Me.txtPhysician.MaxLength = CType(resources.GetObject("txtPhysician.MaxLength"), Integer)
        Me.txtPhysician.Multiline = CType(resources.GetObject("txtPhysician.Multiline"), Boolean)
        Me.txtPhysician.Name = "txtPhysician"
        Me.txtPhysician.PasswordChar = CType(resources.GetObject("txtPhysician.PasswordChar"), Char)
        Me.txtPhysician.RightToLeft = CType(resources.GetObject("txtPhysician.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPhysician.ScrollBars = CType(resources.GetObject("txtPhysician.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtPhysician.Size = CType(resources.GetObject("txtPhysician.Size"), System.Drawing.Size)
        Me.txtPhysician.TabIndex = CType(resources.GetObject("txtPhysician.TabIndex"), Integer)
        Me.txtPhysician.Text = resources.GetString("txtPhysician.Text")
        Me.txtPhysician.TextAlign = CType(resources.GetObject("txtPhysician.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtPhysician.Visible = CType(resources.GetObject("txtPhysician.Visible"), Boolean)
        Me.txtPhysician.WordWrap = CType(resources.GetObject("txtPhysician.WordWrap"), Boolean)
        '
        'lblFix7
        '
        Me.lblFix7.AccessibleDescription = resources.GetString("lblFix7.AccessibleDescription")
        Me.lblFix7.AccessibleName = resources.GetString("lblFix7.AccessibleName")
        Me.lblFix7.Anchor = CType(resources.GetObject("lblFix7.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix7.AutoSize = CType(resources.GetObject("lblFix7.AutoSize"), Boolean)
        Me.lblFix7.Dock = CType(resources.GetObject("lblFix7.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix7.Enabled = CType(resources.GetObject("lblFix7.Enabled"), Boolean)
        Me.lblFix7.Font = CType(resources.GetObject("lblFix7.Font"), System.Drawing.Font)
        Me.lblFix7.Image = CType(resources.GetObject("lblFix7.Image"), System.Drawing.Image)
        Me.lblFix7.ImageAlign = CType(resources.GetObject("lblFix7.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix7.ImageIndex = CType(resources.GetObject("lblFix7.ImageIndex"), Integer)
        Me.lblFix7.ImeMode = CType(resources.GetObject("lblFix7.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix7.Location = CType(resources.GetObject("lblFix7.Location"), System.Drawing.Point)
        Me.lblFix7.Name = "lblFix7"
        Me.lblFix7.RightToLeft = CType(resources.GetObject("lblFix7.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix7.Size = CType(resources.GetObject("lblFix7.Size"), System.Drawing.Size)
        Me.lblFix7.TabIndex = CType(resources.GetObject("lblFix7.TabIndex"), Integer)
        Me.lblFix7.Text = resources.GetString("lblFix7.Text")
        Me.lblFix7.TextAlign = CType(resources.GetObject("lblFix7.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix7.Visible = CType(resources.GetObject("lblFix7.Visible"), Boolean)
        '
        'lblFix8
        '
        Me.lblFix8.AccessibleDescription = resources.GetString("lblFix8.AccessibleDescription")
        Me.lblFix8.AccessibleName = resources.GetString("lblFix8.AccessibleName")
        Me.lblFix8.Anchor = CType(resources.GetObject("lblFix8.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix8.AutoSize = CType(resources.GetObject("lblFix8.AutoSize"), Boolean)
        Me.lblFix8.Dock = CType(resources.GetObject("lblFix8.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix8.Enabled = CType(resources.GetObject("lblFix8.Enabled"), Boolean)
        Me.lblFix8.Font = CType(resources.GetObject("lblFix8.Font"), System.Drawing.Font)
        Me.lblFix8.Image = CType(resources.GetObject("lblFix8.Image"), System.Drawing.Image)
        Me.lblFix8.ImageAlign = CType(resources.GetObject("lblFix8.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix8.ImageIndex = CType(resources.GetObject("lblFix8.ImageIndex"), Integer)
        Me.lblFix8.ImeMode = CType(resources.GetObject("lblFix8.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix8.Location = CType(resources.GetObject("lblFix8.Location"), System.Drawing.Point)
        Me.lblFix8.Name = "lblFix8"
        Me.lblFix8.RightToLeft = CType(resources.GetObject("lblFix8.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix8.Size = CType(resources.GetObject("lblFix8.Size"), System.Drawing.Size)
        Me.lblFix8.TabIndex = CType(resources.GetObject("lblFix8.TabIndex"), Integer)
        Me.lblFix8.Text = resources.GetString("lblFix8.Text")
        Me.lblFix8.TextAlign = CType(resources.GetObject("lblFix8.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix8.Visible = CType(resources.GetObject("lblFix8.Visible"), Boolean)
        '
        'lblFix9
        '
        Me.lblFix9.AccessibleDescription = resources.GetString("lblFix9.AccessibleDescription")
        Me.lblFix9.AccessibleName = resources.GetString("lblFix9.AccessibleName")
        Me.lblFix9.Anchor = CType(resources.GetObject("lblFix9.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix9.AutoSize = CType(resources.GetObject("lblFix9.AutoSize"), Boolean)
        Me.lblFix9.Dock = CType(resources.GetObject("lblFix9.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix9.Enabled = CType(resources.GetObject("lblFix9.Enabled"), Boolean)
        Me.lblFix9.Font = CType(resources.GetObject("lblFix9.Font"), System.Drawing.Font)
        Me.lblFix9.Image = CType(resources.GetObject("lblFix9.Image"), System.Drawing.Image)
        Me.lblFix9.ImageAlign = CType(resources.GetObject("lblFix9.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix9.ImageIndex = CType(resources.GetObject("lblFix9.ImageIndex"), Integer)
        Me.lblFix9.ImeMode = CType(resources.GetObject("lblFix9.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix9.Location = CType(resources.GetObject("lblFix9.Location"), System.Drawing.Point)
        Me.lblFix9.Name = "lblFix9"
        Me.lblFix9.RightToLeft = CType(resources.GetObject("lblFix9.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix9.Size = CType(resources.GetObject("lblFix9.Size"), System.Drawing.Size)
        Me.lblFix9.TabIndex = CType(resources.GetObject("lblFix9.TabIndex"), Integer)
        Me.lblFix9.Text = resources.GetString("lblFix9.Text")
        Me.lblFix9.TextAlign = CType(resources.GetObject("lblFix9.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix9.Visible = CType(resources.GetObject("lblFix9.Visible"), Boolean)
        '
        'txtAddress
        '
        Me.txtAddress.AccessibleDescription = resources.GetString("txtAddress.AccessibleDescription")
        Me.txtAddress.AccessibleName = resources.GetString("txtAddress.AccessibleName")
        Me.txtAddress.Anchor = CType(resources.GetObject("txtAddress.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.AutoSize = CType(resources.GetObject("txtAddress.AutoSize"), Boolean)
        Me.txtAddress.BackgroundImage = CType(resources.GetObject("txtAddress.BackgroundImage"), System.Drawing.Image)
        Me.txtAddress.Dock = CType(resources.GetObject("txtAddress.Dock"), System.Windows.Forms.DockStyle)
        Me.txtAddress.Enabled = CType(resources.GetObject("txtAddress.Enabled"), Boolean)
        Me.txtAddress.Font = CType(resources.GetObject("txtAddress.Font"), System.Drawing.Font)
        Me.txtAddress.ImeMode = CType(resources.GetObject("txtAddress.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtAddress.Location = CType(resources.GetObject("txtAddress.Location"), System.Drawing.Point)
        Me.txtAddress.MaxLength = CType(resources.GetObject("txtAddress.MaxLength"), Integer)
    End Sub

#End Region

End Class
