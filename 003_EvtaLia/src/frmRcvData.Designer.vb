Partial Class frmRcvData
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRcvData))
        Me.picCheck5 = New System.Windows.Forms.PictureBox
        Me.lblProgress5 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.tabCntMain = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.cmbAdjustTime = New System.Windows.Forms.ComboBox
        Me.cmbDataClear = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.trvGroup = New System.Windows.Forms.TreeView
        Me.lblFolder = New System.Windows.Forms.Label
        Me.lblFix20 = New System.Windows.Forms.Label
        Me.lblMeasMode = New System.Windows.Forms.Label
        Me.lblFix19 = New System.Windows.Forms.Label
        Me.lblNameFirst = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblSex = New System.Windows.Forms.Label
        Me.lblBirth = New System.Windows.Forms.Label
        Me.lblNameLast = New System.Windows.Forms.Label
        Me.lblKarte = New System.Windows.Forms.Label
        Me.lblID = New System.Windows.Forms.Label
        Me.btnNewEntryPhase = New System.Windows.Forms.Button
        Me.lblFix5 = New System.Windows.Forms.Label
        Me.lblFix3 = New System.Windows.Forms.Label
        Me.lblFix2 = New System.Windows.Forms.Label
        Me.lblFix1 = New System.Windows.Forms.Label
        Me.lblFix4 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.chkAllData = New System.Windows.Forms.CheckBox
        Me.vasRcvData = New FarPoint.Win.Spread.FpSpread
        Me.vasRcvData_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnRcvCancel = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnRcvRetry = New System.Windows.Forms.Button
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.cmbSex = New System.Windows.Forms.ComboBox
        Me.cmbMeasID = New System.Windows.Forms.ComboBox
        Me.cmbMeasMode = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnNewEntryCancel = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNameFirst = New System.Windows.Forms.TextBox
        Me.dtpBirth = New System.Windows.Forms.DateTimePicker
        Me.lblIDNew = New System.Windows.Forms.Label
        Me.btnNewEntry = New System.Windows.Forms.Button
        Me.lblFix9 = New System.Windows.Forms.Label
        Me.lblFix8 = New System.Windows.Forms.Label
        Me.lblFix7 = New System.Windows.Forms.Label
        Me.txtNameLast = New System.Windows.Forms.TextBox
        Me.txtKarte = New System.Windows.Forms.TextBox
        Me.lblFix11 = New System.Windows.Forms.Label
        Me.lblFix10 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.lstMemo = New System.Windows.Forms.ListBox
        Me.lblMsg = New System.Windows.Forms.Label
        Me.btnDataSave = New System.Windows.Forms.Button
        Me.picCheck4 = New System.Windows.Forms.PictureBox
        Me.lblProgress4 = New System.Windows.Forms.Label
        Me.picCheck3 = New System.Windows.Forms.PictureBox
        Me.lblProgress3 = New System.Windows.Forms.Label
        Me.lblProgress = New System.Windows.Forms.Label
        Me.picCheck2 = New System.Windows.Forms.PictureBox
        Me.lblProgress2 = New System.Windows.Forms.Label
        Me.picCheck1 = New System.Windows.Forms.PictureBox
        Me.lblProgress1 = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrev = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.imgLstTree = New System.Windows.Forms.ImageList(Me.components)
        Me.btnNextRcv = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.tabCntMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.vasRcvData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vasRcvData_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.SuspendLayout()
        '
        'picCheck5
        '
        Me.picCheck5.AccessibleDescription = resources.GetString("picCheck5.AccessibleDescription")
        Me.picCheck5.AccessibleName = resources.GetString("picCheck5.AccessibleName")
        Me.picCheck5.Anchor = CType(resources.GetObject("picCheck5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picCheck5.BackgroundImage = CType(resources.GetObject("picCheck5.BackgroundImage"), System.Drawing.Image)
        Me.picCheck5.Dock = CType(resources.GetObject("picCheck5.Dock"), System.Windows.Forms.DockStyle)
        Me.picCheck5.Enabled = CType(resources.GetObject("picCheck5.Enabled"), Boolean)
        Me.picCheck5.Font = CType(resources.GetObject("picCheck5.Font"), System.Drawing.Font)
        Me.picCheck5.Image = CType(resources.GetObject("picCheck5.Image"), System.Drawing.Image)
        Me.picCheck5.ImeMode = CType(resources.GetObject("picCheck5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picCheck5.Location = CType(resources.GetObject("picCheck5.Location"), System.Drawing.Point)
        Me.picCheck5.Name = "picCheck5"
        Me.picCheck5.RightToLeft = CType(resources.GetObject("picCheck5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picCheck5.Size = CType(resources.GetObject("picCheck5.Size"), System.Drawing.Size)
        Me.picCheck5.SizeMode = CType(resources.GetObject("picCheck5.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picCheck5.TabIndex = CType(resources.GetObject("picCheck5.TabIndex"), Integer)
        Me.picCheck5.TabStop = False
        Me.picCheck5.Text = resources.GetString("picCheck5.Text")
        Me.picCheck5.Visible = CType(resources.GetObject("picCheck5.Visible"), Boolean)
        '
        'lblProgress5
        '
        Me.lblProgress5.AccessibleDescription = resources.GetString("lblProgress5.AccessibleDescription")
        Me.lblProgress5.AccessibleName = resources.GetString("lblProgress5.AccessibleName")
        Me.lblProgress5.Anchor = CType(resources.GetObject("lblProgress5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblProgress5.AutoSize = CType(resources.GetObject("lblProgress5.AutoSize"), Boolean)
        Me.lblProgress5.Dock = CType(resources.GetObject("lblProgress5.Dock"), System.Windows.Forms.DockStyle)
        Me.lblProgress5.Enabled = CType(resources.GetObject("lblProgress5.Enabled"), Boolean)
        Me.lblProgress5.Font = CType(resources.GetObject("lblProgress5.Font"), System.Drawing.Font)
        Me.lblProgress5.Image = CType(resources.GetObject("lblProgress5.Image"), System.Drawing.Image)
        Me.lblProgress5.ImageAlign = CType(resources.GetObject("lblProgress5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblProgress5.ImageIndex = CType(resources.GetObject("lblProgress5.ImageIndex"), Integer)
        Me.lblProgress5.ImeMode = CType(resources.GetObject("lblProgress5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblProgress5.Location = CType(resources.GetObject("lblProgress5.Location"), System.Drawing.Point)
        Me.lblProgress5.Name = "lblProgress5"
        Me.lblProgress5.RightToLeft = CType(resources.GetObject("lblProgress5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblProgress5.Size = CType(resources.GetObject("lblProgress5.Size"), System.Drawing.Size)
        Me.lblProgress5.TabIndex = CType(resources.GetObject("lblProgress5.TabIndex"), Integer)
        Me.lblProgress5.Text = resources.GetString("lblProgress5.Text")
        Me.lblProgress5.TextAlign = CType(resources.GetObject("lblProgress5.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblProgress5.Visible = CType(resources.GetObject("lblProgress5.Visible"), Boolean)
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = resources.GetString("Panel1.AccessibleDescription")
        Me.Panel1.AccessibleName = resources.GetString("Panel1.AccessibleName")
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.tabCntMain)
        Me.Panel1.Dock = CType(resources.GetObject("Panel1.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel1.Enabled = CType(resources.GetObject("Panel1.Enabled"), Boolean)
        Me.Panel1.Font = CType(resources.GetObject("Panel1.Font"), System.Drawing.Font)
        Me.Panel1.ImeMode = CType(resources.GetObject("Panel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel1.Location = CType(resources.GetObject("Panel1.Location"), System.Drawing.Point)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = CType(resources.GetObject("Panel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
        Me.Panel1.TabIndex = CType(resources.GetObject("Panel1.TabIndex"), Integer)
        Me.Panel1.Text = resources.GetString("Panel1.Text")
        Me.Panel1.Visible = CType(resources.GetObject("Panel1.Visible"), Boolean)
        '
        'tabCntMain
        '
        Me.tabCntMain.AccessibleDescription = resources.GetString("tabCntMain.AccessibleDescription")
        Me.tabCntMain.AccessibleName = resources.GetString("tabCntMain.AccessibleName")
        Me.tabCntMain.Alignment = CType(resources.GetObject("tabCntMain.Alignment"), System.Windows.Forms.TabAlignment)
        Me.tabCntMain.Anchor = CType(resources.GetObject("tabCntMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tabCntMain.Appearance = CType(resources.GetObject("tabCntMain.Appearance"), System.Windows.Forms.TabAppearance)
        Me.tabCntMain.BackgroundImage = CType(resources.GetObject("tabCntMain.BackgroundImage"), System.Drawing.Image)
        Me.tabCntMain.Controls.Add(Me.TabPage1)
        Me.tabCntMain.Controls.Add(Me.TabPage4)
        Me.tabCntMain.Controls.Add(Me.TabPage3)
        Me.tabCntMain.Controls.Add(Me.TabPage2)
        Me.tabCntMain.Controls.Add(Me.TabPage5)
        Me.tabCntMain.Controls.Add(Me.TabPage6)
        Me.tabCntMain.Dock = CType(resources.GetObject("tabCntMain.Dock"), System.Windows.Forms.DockStyle)
        Me.tabCntMain.Enabled = CType(resources.GetObject("tabCntMain.Enabled"), Boolean)
        Me.tabCntMain.Font = CType(resources.GetObject("tabCntMain.Font"), System.Drawing.Font)
        Me.tabCntMain.ImeMode = CType(resources.GetObject("tabCntMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabCntMain.ItemSize = CType(resources.GetObject("tabCntMain.ItemSize"), System.Drawing.Size)
        Me.tabCntMain.Location = CType(resources.GetObject("tabCntMain.Location"), System.Drawing.Point)
        Me.tabCntMain.Name = "tabCntMain"
        Me.tabCntMain.Padding = CType(resources.GetObject("tabCntMain.Padding"), System.Drawing.Point)
        Me.tabCntMain.RightToLeft = CType(resources.GetObject("tabCntMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabCntMain.SelectedIndex = 0
        Me.tabCntMain.ShowToolTips = CType(resources.GetObject("tabCntMain.ShowToolTips"), Boolean)
        Me.tabCntMain.Size = CType(resources.GetObject("tabCntMain.Size"), System.Drawing.Size)
        Me.tabCntMain.TabIndex = CType(resources.GetObject("tabCntMain.TabIndex"), Integer)
        Me.tabCntMain.Text = resources.GetString("tabCntMain.Text")
        Me.tabCntMain.Visible = CType(resources.GetObject("tabCntMain.Visible"), Boolean)
        '
        'TabPage1
        '
        Me.TabPage1.AccessibleDescription = resources.GetString("TabPage1.AccessibleDescription")
        Me.TabPage1.AccessibleName = resources.GetString("TabPage1.AccessibleName")
        Me.TabPage1.Anchor = CType(resources.GetObject("TabPage1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabPage1.AutoScroll = CType(resources.GetObject("TabPage1.AutoScroll"), Boolean)
        Me.TabPage1.AutoScrollMargin = CType(resources.GetObject("TabPage1.AutoScrollMargin"), System.Drawing.Size)
        Me.TabPage1.AutoScrollMinSize = CType(resources.GetObject("TabPage1.AutoScrollMinSize"), System.Drawing.Size)
        Me.TabPage1.BackgroundImage = CType(resources.GetObject("TabPage1.BackgroundImage"), System.Drawing.Image)
        Me.TabPage1.Controls.Add(Me.cmbAdjustTime)
        Me.TabPage1.Controls.Add(Me.cmbDataClear)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Dock = CType(resources.GetObject("TabPage1.Dock"), System.Windows.Forms.DockStyle)
        Me.TabPage1.Enabled = CType(resources.GetObject("TabPage1.Enabled"), Boolean)
        Me.TabPage1.Font = CType(resources.GetObject("TabPage1.Font"), System.Drawing.Font)
        Me.TabPage1.ImageIndex = CType(resources.GetObject("TabPage1.ImageIndex"), Integer)
        Me.TabPage1.ImeMode = CType(resources.GetObject("TabPage1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabPage1.Location = CType(resources.GetObject("TabPage1.Location"), System.Drawing.Point)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.RightToLeft = CType(resources.GetObject("TabPage1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabPage1.Size = CType(resources.GetObject("TabPage1.Size"), System.Drawing.Size)
        Me.TabPage1.TabIndex = CType(resources.GetObject("TabPage1.TabIndex"), Integer)
        Me.TabPage1.Text = resources.GetString("TabPage1.Text")
        Me.TabPage1.ToolTipText = resources.GetString("TabPage1.ToolTipText")
        Me.TabPage1.Visible = CType(resources.GetObject("TabPage1.Visible"), Boolean)
        '
        'cmbAdjustTime
        '
        Me.cmbAdjustTime.AccessibleDescription = resources.GetString("cmbAdjustTime.AccessibleDescription")
        Me.cmbAdjustTime.AccessibleName = resources.GetString("cmbAdjustTime.AccessibleName")
        Me.cmbAdjustTime.Anchor = CType(resources.GetObject("cmbAdjustTime.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbAdjustTime.BackgroundImage = CType(resources.GetObject("cmbAdjustTime.BackgroundImage"), System.Drawing.Image)
        Me.cmbAdjustTime.Dock = CType(resources.GetObject("cmbAdjustTime.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbAdjustTime.Enabled = CType(resources.GetObject("cmbAdjustTime.Enabled"), Boolean)
        Me.cmbAdjustTime.Font = CType(resources.GetObject("cmbAdjustTime.Font"), System.Drawing.Font)
        Me.cmbAdjustTime.ImeMode = CType(resources.GetObject("cmbAdjustTime.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbAdjustTime.IntegralHeight = CType(resources.GetObject("cmbAdjustTime.IntegralHeight"), Boolean)
        Me.cmbAdjustTime.ItemHeight = CType(resources.GetObject("cmbAdjustTime.ItemHeight"), Integer)
        Me.cmbAdjustTime.Items.AddRange(New Object() {resources.GetString("cmbAdjustTime.Items"), resources.GetString("cmbAdjustTime.Items1")})
        Me.cmbAdjustTime.Location = CType(resources.GetObject("cmbAdjustTime.Location"), System.Drawing.Point)
        Me.cmbAdjustTime.MaxDropDownItems = CType(resources.GetObject("cmbAdjustTime.MaxDropDownItems"), Integer)
        Me.cmbAdjustTime.MaxLength = CType(resources.GetObject("cmbAdjustTime.MaxLength"), Integer)
        Me.cmbAdjustTime.Name = "cmbAdjustTime"
        Me.cmbAdjustTime.RightToLeft = CType(resources.GetObject("cmbAdjustTime.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbAdjustTime.Size = CType(resources.GetObject("cmbAdjustTime.Size"), System.Drawing.Size)
        Me.cmbAdjustTime.TabIndex = CType(resources.GetObject("cmbAdjustTime.TabIndex"), Integer)
        Me.cmbAdjustTime.Text = resources.GetString("cmbAdjustTime.Text")
        Me.cmbAdjustTime.Visible = CType(resources.GetObject("cmbAdjustTime.Visible"), Boolean)
        '
        'cmbDataClear
        '
        Me.cmbDataClear.AccessibleDescription = resources.GetString("cmbDataClear.AccessibleDescription")
        Me.cmbDataClear.AccessibleName = resources.GetString("cmbDataClear.AccessibleName")
        Me.cmbDataClear.Anchor = CType(resources.GetObject("cmbDataClear.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbDataClear.BackgroundImage = CType(resources.GetObject("cmbDataClear.BackgroundImage"), System.Drawing.Image)
        Me.cmbDataClear.Dock = CType(resources.GetObject("cmbDataClear.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbDataClear.Enabled = CType(resources.GetObject("cmbDataClear.Enabled"), Boolean)
        Me.cmbDataClear.Font = CType(resources.GetObject("cmbDataClear.Font"), System.Drawing.Font)
        Me.cmbDataClear.ImeMode = CType(resources.GetObject("cmbDataClear.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbDataClear.IntegralHeight = CType(resources.GetObject("cmbDataClear.IntegralHeight"), Boolean)
        Me.cmbDataClear.ItemHeight = CType(resources.GetObject("cmbDataClear.ItemHeight"), Integer)
        Me.cmbDataClear.Items.AddRange(New Object() {resources.GetString("cmbDataClear.Items"), resources.GetString("cmbDataClear.Items1")})
        Me.cmbDataClear.Location = CType(resources.GetObject("cmbDataClear.Location"), System.Drawing.Point)
        Me.cmbDataClear.MaxDropDownItems = CType(resources.GetObject("cmbDataClear.MaxDropDownItems"), Integer)
        Me.cmbDataClear.MaxLength = CType(resources.GetObject("cmbDataClear.MaxLength"), Integer)
        Me.cmbDataClear.Name = "cmbDataClear"
        Me.cmbDataClear.RightToLeft = CType(resources.GetObject("cmbDataClear.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbDataClear.Size = CType(resources.GetObject("cmbDataClear.Size"), System.Drawing.Size)
        Me.cmbDataClear.TabIndex = CType(resources.GetObject("cmbDataClear.TabIndex"), Integer)
        Me.cmbDataClear.Text = resources.GetString("cmbDataClear.Text")
        Me.cmbDataClear.Visible = CType(resources.GetObject("cmbDataClear.Visible"), Boolean)
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = CType(resources.GetObject("Label1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label1.ImageIndex = CType(resources.GetObject("Label1.ImageIndex"), Integer)
        Me.Label1.ImeMode = CType(resources.GetObject("Label1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.Point)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = CType(resources.GetObject("Label1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
        Me.Label1.TabIndex = CType(resources.GetObject("Label1.TabIndex"), Integer)
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = CType(resources.GetObject("Label1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label1.Visible = CType(resources.GetObject("Label1.Visible"), Boolean)
        '
        'TabPage4
        '
        Me.TabPage4.AccessibleDescription = resources.GetString("TabPage4.AccessibleDescription")
        Me.TabPage4.AccessibleName = resources.GetString("TabPage4.AccessibleName")
        Me.TabPage4.Anchor = CType(resources.GetObject("TabPage4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabPage4.AutoScroll = CType(resources.GetObject("TabPage4.AutoScroll"), Boolean)
        Me.TabPage4.AutoScrollMargin = CType(resources.GetObject("TabPage4.AutoScrollMargin"), System.Drawing.Size)
        Me.TabPage4.AutoScrollMinSize = CType(resources.GetObject("TabPage4.AutoScrollMinSize"), System.Drawing.Size)
        Me.TabPage4.BackgroundImage = CType(resources.GetObject("TabPage4.BackgroundImage"), System.Drawing.Image)
        Me.TabPage4.Controls.Add(Me.trvGroup)
        Me.TabPage4.Controls.Add(Me.lblFolder)
        Me.TabPage4.Controls.Add(Me.lblFix20)
        Me.TabPage4.Controls.Add(Me.lblMeasMode)
        Me.TabPage4.Controls.Add(Me.lblFix19)
        Me.TabPage4.Controls.Add(Me.lblNameFirst)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.lblSex)
        Me.TabPage4.Controls.Add(Me.lblBirth)
        Me.TabPage4.Controls.Add(Me.lblNameLast)
        Me.TabPage4.Controls.Add(Me.lblKarte)
        Me.TabPage4.Controls.Add(Me.lblID)
        Me.TabPage4.Controls.Add(Me.btnNewEntryPhase)
        Me.TabPage4.Controls.Add(Me.lblFix5)
        Me.TabPage4.Controls.Add(Me.lblFix3)
        Me.TabPage4.Controls.Add(Me.lblFix2)
        Me.TabPage4.Controls.Add(Me.lblFix1)
        Me.TabPage4.Controls.Add(Me.lblFix4)
        Me.TabPage4.Dock = CType(resources.GetObject("TabPage4.Dock"), System.Windows.Forms.DockStyle)
        Me.TabPage4.Enabled = CType(resources.GetObject("TabPage4.Enabled"), Boolean)
        Me.TabPage4.Font = CType(resources.GetObject("TabPage4.Font"), System.Drawing.Font)
        Me.TabPage4.ImageIndex = CType(resources.GetObject("TabPage4.ImageIndex"), Integer)
        Me.TabPage4.ImeMode = CType(resources.GetObject("TabPage4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabPage4.Location = CType(resources.GetObject("TabPage4.Location"), System.Drawing.Point)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.RightToLeft = CType(resources.GetObject("TabPage4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabPage4.Size = CType(resources.GetObject("TabPage4.Size"), System.Drawing.Size)
        Me.TabPage4.TabIndex = CType(resources.GetObject("TabPage4.TabIndex"), Integer)
        Me.TabPage4.Text = resources.GetString("TabPage4.Text")
        Me.TabPage4.ToolTipText = resources.GetString("TabPage4.ToolTipText")
        Me.TabPage4.Visible = CType(resources.GetObject("TabPage4.Visible"), Boolean)
        '
        'trvGroup
        '
        Me.trvGroup.AccessibleDescription = resources.GetString("trvGroup.AccessibleDescription")
        Me.trvGroup.AccessibleName = resources.GetString("trvGroup.AccessibleName")
        Me.trvGroup.AllowDrop = True
        Me.trvGroup.Anchor = CType(resources.GetObject("trvGroup.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.trvGroup.BackgroundImage = CType(resources.GetObject("trvGroup.BackgroundImage"), System.Drawing.Image)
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
        'lblFolder
        '
        Me.lblFolder.AccessibleDescription = resources.GetString("lblFolder.AccessibleDescription")
        Me.lblFolder.AccessibleName = resources.GetString("lblFolder.AccessibleName")
        Me.lblFolder.Anchor = CType(resources.GetObject("lblFolder.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFolder.AutoSize = CType(resources.GetObject("lblFolder.AutoSize"), Boolean)
        Me.lblFolder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFolder.Dock = CType(resources.GetObject("lblFolder.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFolder.Enabled = CType(resources.GetObject("lblFolder.Enabled"), Boolean)
        Me.lblFolder.Font = CType(resources.GetObject("lblFolder.Font"), System.Drawing.Font)
        Me.lblFolder.Image = CType(resources.GetObject("lblFolder.Image"), System.Drawing.Image)
        Me.lblFolder.ImageAlign = CType(resources.GetObject("lblFolder.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFolder.ImageIndex = CType(resources.GetObject("lblFolder.ImageIndex"), Integer)
        Me.lblFolder.ImeMode = CType(resources.GetObject("lblFolder.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFolder.Location = CType(resources.GetObject("lblFolder.Location"), System.Drawing.Point)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.RightToLeft = CType(resources.GetObject("lblFolder.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFolder.Size = CType(resources.GetObject("lblFolder.Size"), System.Drawing.Size)
        Me.lblFolder.TabIndex = CType(resources.GetObject("lblFolder.TabIndex"), Integer)
        Me.lblFolder.Text = resources.GetString("lblFolder.Text")
        Me.lblFolder.TextAlign = CType(resources.GetObject("lblFolder.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFolder.Visible = CType(resources.GetObject("lblFolder.Visible"), Boolean)
        '
        'lblFix20
        '
        Me.lblFix20.AccessibleDescription = resources.GetString("lblFix20.AccessibleDescription")
        Me.lblFix20.AccessibleName = resources.GetString("lblFix20.AccessibleName")
        Me.lblFix20.Anchor = CType(resources.GetObject("lblFix20.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix20.AutoSize = CType(resources.GetObject("lblFix20.AutoSize"), Boolean)
        Me.lblFix20.Dock = CType(resources.GetObject("lblFix20.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix20.Enabled = CType(resources.GetObject("lblFix20.Enabled"), Boolean)
        Me.lblFix20.Font = CType(resources.GetObject("lblFix20.Font"), System.Drawing.Font)
        Me.lblFix20.Image = CType(resources.GetObject("lblFix20.Image"), System.Drawing.Image)
        Me.lblFix20.ImageAlign = CType(resources.GetObject("lblFix20.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix20.ImageIndex = CType(resources.GetObject("lblFix20.ImageIndex"), Integer)
        Me.lblFix20.ImeMode = CType(resources.GetObject("lblFix20.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix20.Location = CType(resources.GetObject("lblFix20.Location"), System.Drawing.Point)
        Me.lblFix20.Name = "lblFix20"
        Me.lblFix20.RightToLeft = CType(resources.GetObject("lblFix20.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix20.Size = CType(resources.GetObject("lblFix20.Size"), System.Drawing.Size)
        Me.lblFix20.TabIndex = CType(resources.GetObject("lblFix20.TabIndex"), Integer)
        Me.lblFix20.Text = resources.GetString("lblFix20.Text")
        Me.lblFix20.TextAlign = CType(resources.GetObject("lblFix20.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix20.Visible = CType(resources.GetObject("lblFix20.Visible"), Boolean)
        '
        'lblMeasMode
        '
        Me.lblMeasMode.AccessibleDescription = resources.GetString("lblMeasMode.AccessibleDescription")
        Me.lblMeasMode.AccessibleName = resources.GetString("lblMeasMode.AccessibleName")
        Me.lblMeasMode.Anchor = CType(resources.GetObject("lblMeasMode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblMeasMode.AutoSize = CType(resources.GetObject("lblMeasMode.AutoSize"), Boolean)
        Me.lblMeasMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeasMode.Dock = CType(resources.GetObject("lblMeasMode.Dock"), System.Windows.Forms.DockStyle)
        Me.lblMeasMode.Enabled = CType(resources.GetObject("lblMeasMode.Enabled"), Boolean)
        Me.lblMeasMode.Font = CType(resources.GetObject("lblMeasMode.Font"), System.Drawing.Font)
        Me.lblMeasMode.Image = CType(resources.GetObject("lblMeasMode.Image"), System.Drawing.Image)
        Me.lblMeasMode.ImageAlign = CType(resources.GetObject("lblMeasMode.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblMeasMode.ImageIndex = CType(resources.GetObject("lblMeasMode.ImageIndex"), Integer)
        Me.lblMeasMode.ImeMode = CType(resources.GetObject("lblMeasMode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblMeasMode.Location = CType(resources.GetObject("lblMeasMode.Location"), System.Drawing.Point)
        Me.lblMeasMode.Name = "lblMeasMode"
        Me.lblMeasMode.RightToLeft = CType(resources.GetObject("lblMeasMode.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblMeasMode.Size = CType(resources.GetObject("lblMeasMode.Size"), System.Drawing.Size)
        Me.lblMeasMode.TabIndex = CType(resources.GetObject("lblMeasMode.TabIndex"), Integer)
        Me.lblMeasMode.Text = resources.GetString("lblMeasMode.Text")
        Me.lblMeasMode.TextAlign = CType(resources.GetObject("lblMeasMode.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblMeasMode.Visible = CType(resources.GetObject("lblMeasMode.Visible"), Boolean)
        '
        'lblFix19
        '
        Me.lblFix19.AccessibleDescription = resources.GetString("lblFix19.AccessibleDescription")
        Me.lblFix19.AccessibleName = resources.GetString("lblFix19.AccessibleName")
        Me.lblFix19.Anchor = CType(resources.GetObject("lblFix19.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix19.AutoSize = CType(resources.GetObject("lblFix19.AutoSize"), Boolean)
        Me.lblFix19.Dock = CType(resources.GetObject("lblFix19.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix19.Enabled = CType(resources.GetObject("lblFix19.Enabled"), Boolean)
        Me.lblFix19.Font = CType(resources.GetObject("lblFix19.Font"), System.Drawing.Font)
        Me.lblFix19.Image = CType(resources.GetObject("lblFix19.Image"), System.Drawing.Image)
        Me.lblFix19.ImageAlign = CType(resources.GetObject("lblFix19.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix19.ImageIndex = CType(resources.GetObject("lblFix19.ImageIndex"), Integer)
        Me.lblFix19.ImeMode = CType(resources.GetObject("lblFix19.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix19.Location = CType(resources.GetObject("lblFix19.Location"), System.Drawing.Point)
        Me.lblFix19.Name = "lblFix19"
        Me.lblFix19.RightToLeft = CType(resources.GetObject("lblFix19.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix19.Size = CType(resources.GetObject("lblFix19.Size"), System.Drawing.Size)
        Me.lblFix19.TabIndex = CType(resources.GetObject("lblFix19.TabIndex"), Integer)
        Me.lblFix19.Text = resources.GetString("lblFix19.Text")
        Me.lblFix19.TextAlign = CType(resources.GetObject("lblFix19.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix19.Visible = CType(resources.GetObject("lblFix19.Visible"), Boolean)
        '
        'lblNameFirst
        '
        Me.lblNameFirst.AccessibleDescription = resources.GetString("lblNameFirst.AccessibleDescription")
        Me.lblNameFirst.AccessibleName = resources.GetString("lblNameFirst.AccessibleName")
        Me.lblNameFirst.Anchor = CType(resources.GetObject("lblNameFirst.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblNameFirst.AutoSize = CType(resources.GetObject("lblNameFirst.AutoSize"), Boolean)
        Me.lblNameFirst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNameFirst.Dock = CType(resources.GetObject("lblNameFirst.Dock"), System.Windows.Forms.DockStyle)
        Me.lblNameFirst.Enabled = CType(resources.GetObject("lblNameFirst.Enabled"), Boolean)
        Me.lblNameFirst.Font = CType(resources.GetObject("lblNameFirst.Font"), System.Drawing.Font)
        Me.lblNameFirst.Image = CType(resources.GetObject("lblNameFirst.Image"), System.Drawing.Image)
        Me.lblNameFirst.ImageAlign = CType(resources.GetObject("lblNameFirst.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblNameFirst.ImageIndex = CType(resources.GetObject("lblNameFirst.ImageIndex"), Integer)
        Me.lblNameFirst.ImeMode = CType(resources.GetObject("lblNameFirst.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblNameFirst.Location = CType(resources.GetObject("lblNameFirst.Location"), System.Drawing.Point)
        Me.lblNameFirst.Name = "lblNameFirst"
        Me.lblNameFirst.RightToLeft = CType(resources.GetObject("lblNameFirst.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblNameFirst.Size = CType(resources.GetObject("lblNameFirst.Size"), System.Drawing.Size)
        Me.lblNameFirst.TabIndex = CType(resources.GetObject("lblNameFirst.TabIndex"), Integer)
        Me.lblNameFirst.Text = resources.GetString("lblNameFirst.Text")
        Me.lblNameFirst.TextAlign = CType(resources.GetObject("lblNameFirst.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblNameFirst.Visible = CType(resources.GetObject("lblNameFirst.Visible"), Boolean)
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = resources.GetString("Label6.AccessibleDescription")
        Me.Label6.AccessibleName = resources.GetString("Label6.AccessibleName")
        Me.Label6.Anchor = CType(resources.GetObject("Label6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = CType(resources.GetObject("Label6.AutoSize"), Boolean)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
        InitializeComponentPart12()
        InitializeComponentPart13()
        InitializeComponentPart14()
        InitializeComponentPart15()
        InitializeComponentPart16()
        InitializeComponentPart17()
        InitializeComponentPart18()
        InitializeComponentPart19()
        InitializeComponentPart20()
        InitializeComponentPart21()
        InitializeComponentPart22()
    End Sub

End Class
