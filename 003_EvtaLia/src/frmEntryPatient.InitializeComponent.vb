Option Strict Off
Option Explicit On

Partial Public Class frmEntryPatient
	Inherits System.Windows.Forms.Form
#Region "コントロール宣言"
#End Region

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEntryPatient))
        Me.lblProgress = New System.Windows.Forms.Label
        Me.picCheck2 = New System.Windows.Forms.PictureBox
        Me.lblProgress2 = New System.Windows.Forms.Label
        Me.picCheck1 = New System.Windows.Forms.PictureBox
        Me.lblProgress1 = New System.Windows.Forms.Label
        Me.picCheck3 = New System.Windows.Forms.PictureBox
        Me.lblProgress3 = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmbSex = New System.Windows.Forms.ComboBox
        Me.dtpBirth = New System.Windows.Forms.DateTimePicker
        Me.lblFix4 = New System.Windows.Forms.Label
        Me.lblFix5 = New System.Windows.Forms.Label
        Me.lblFix32 = New System.Windows.Forms.Label
        Me.txtName2 = New System.Windows.Forms.TextBox
        Me.tbcMain = New System.Windows.Forms.TabControl
        Me.tabPg1 = New System.Windows.Forms.TabPage
        Me.tlbFolder = New System.Windows.Forms.ToolBar
        Me.ToolBarButton0 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.imgLstTlbTree = New System.Windows.Forms.ImageList(Me.components)
        Me.trvGroup = New System.Windows.Forms.TreeView
        Me.ctxMnuGroup = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.tabPg2 = New System.Windows.Forms.TabPage
        Me.cmbID = New System.Windows.Forms.ComboBox
        Me.cmbMeasMode = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtComment2 = New System.Windows.Forms.TextBox
        Me.lblFix99 = New System.Windows.Forms.Label
        Me.txtComment1 = New System.Windows.Forms.TextBox
        Me.txtMedicine = New System.Windows.Forms.TextBox
        Me.lblFix10 = New System.Windows.Forms.Label
        Me.lblFix11 = New System.Windows.Forms.Label
        Me.txtPhysician = New System.Windows.Forms.TextBox
        Me.lblFix7 = New System.Windows.Forms.Label
        Me.lblFix8 = New System.Windows.Forms.Label
        Me.lblFix9 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.txtInsurance = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblFix6 = New System.Windows.Forms.Label
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.txtWeight = New System.Windows.Forms.TextBox
        Me.lblFix12 = New System.Windows.Forms.Label
        Me.lblFix13 = New System.Windows.Forms.Label
        Me.tabPg3 = New System.Windows.Forms.TabPage
        Me.grpBox4 = New System.Windows.Forms.GroupBox
        Me.rdBtn43 = New System.Windows.Forms.RadioButton
        Me.rdBtn42 = New System.Windows.Forms.RadioButton
        Me.rdBtn41 = New System.Windows.Forms.RadioButton
        Me.grpBox3 = New System.Windows.Forms.GroupBox
        Me.rdBtn33 = New System.Windows.Forms.RadioButton
        Me.rdBtn32 = New System.Windows.Forms.RadioButton
        Me.rdBtn31 = New System.Windows.Forms.RadioButton
        Me.grpBox2 = New System.Windows.Forms.GroupBox
        Me.rdBtn23 = New System.Windows.Forms.RadioButton
        Me.rdBtn22 = New System.Windows.Forms.RadioButton
        Me.rdBtn21 = New System.Windows.Forms.RadioButton
        Me.grpBox1 = New System.Windows.Forms.GroupBox
        Me.rdBtn13 = New System.Windows.Forms.RadioButton
        Me.rdBtn12 = New System.Windows.Forms.RadioButton
        Me.rdBtn11 = New System.Windows.Forms.RadioButton
        Me.lblFix31 = New System.Windows.Forms.Label
        Me.lblFix2 = New System.Windows.Forms.Label
        Me.txtName1 = New System.Windows.Forms.TextBox
        Me.txtKarte = New System.Windows.Forms.TextBox
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrev = New System.Windows.Forms.Button
        Me.lblID = New System.Windows.Forms.Label
        Me.lblFix1 = New System.Windows.Forms.Label
        Me.lblFolder = New System.Windows.Forms.Label
        Me.lblFolderName = New System.Windows.Forms.Label
        Me.lblInfo1 = New System.Windows.Forms.Label
        Me.btnEntry = New System.Windows.Forms.Button
        Me.imgLstTree = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        Me.tbcMain.SuspendLayout()
        Me.tabPg1.SuspendLayout()
        Me.tabPg2.SuspendLayout()
        Me.tabPg3.SuspendLayout()
        Me.grpBox4.SuspendLayout()
        Me.grpBox3.SuspendLayout()
        Me.grpBox2.SuspendLayout()
        Me.grpBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblProgress
        '
        Me.lblProgress.AccessibleDescription = resources.GetString("lblProgress.AccessibleDescription")
        Me.lblProgress.AccessibleName = resources.GetString("lblProgress.AccessibleName")
        Me.lblProgress.Anchor = CType(resources.GetObject("lblProgress.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblProgress.AutoSize = CType(resources.GetObject("lblProgress.AutoSize"), Boolean)
        Me.lblProgress.Dock = CType(resources.GetObject("lblProgress.Dock"), System.Windows.Forms.DockStyle)
        Me.lblProgress.Enabled = CType(resources.GetObject("lblProgress.Enabled"), Boolean)
        Me.lblProgress.Font = CType(resources.GetObject("lblProgress.Font"), System.Drawing.Font)
        Me.lblProgress.Image = CType(resources.GetObject("lblProgress.Image"), System.Drawing.Image)
        Me.lblProgress.ImageAlign = CType(resources.GetObject("lblProgress.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblProgress.ImageIndex = CType(resources.GetObject("lblProgress.ImageIndex"), Integer)
        Me.lblProgress.ImeMode = CType(resources.GetObject("lblProgress.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblProgress.Location = CType(resources.GetObject("lblProgress.Location"), System.Drawing.Point)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.RightToLeft = CType(resources.GetObject("lblProgress.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblProgress.Size = CType(resources.GetObject("lblProgress.Size"), System.Drawing.Size)
        Me.lblProgress.TabIndex = CType(resources.GetObject("lblProgress.TabIndex"), Integer)
        Me.lblProgress.Text = resources.GetString("lblProgress.Text")
        Me.lblProgress.TextAlign = CType(resources.GetObject("lblProgress.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblProgress.Visible = CType(resources.GetObject("lblProgress.Visible"), Boolean)
        '
        'picCheck2
        '
        Me.picCheck2.AccessibleDescription = resources.GetString("picCheck2.AccessibleDescription")
        Me.picCheck2.AccessibleName = resources.GetString("picCheck2.AccessibleName")
        Me.picCheck2.Anchor = CType(resources.GetObject("picCheck2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picCheck2.BackgroundImage = CType(resources.GetObject("picCheck2.BackgroundImage"), System.Drawing.Image)
        Me.picCheck2.Dock = CType(resources.GetObject("picCheck2.Dock"), System.Windows.Forms.DockStyle)
        Me.picCheck2.Enabled = CType(resources.GetObject("picCheck2.Enabled"), Boolean)
        Me.picCheck2.Font = CType(resources.GetObject("picCheck2.Font"), System.Drawing.Font)
        Me.picCheck2.Image = CType(resources.GetObject("picCheck2.Image"), System.Drawing.Image)
        Me.picCheck2.ImeMode = CType(resources.GetObject("picCheck2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picCheck2.Location = CType(resources.GetObject("picCheck2.Location"), System.Drawing.Point)
        Me.picCheck2.Name = "picCheck2"
        Me.picCheck2.RightToLeft = CType(resources.GetObject("picCheck2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picCheck2.Size = CType(resources.GetObject("picCheck2.Size"), System.Drawing.Size)
        Me.picCheck2.SizeMode = CType(resources.GetObject("picCheck2.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picCheck2.TabIndex = CType(resources.GetObject("picCheck2.TabIndex"), Integer)
        Me.picCheck2.TabStop = False
        Me.picCheck2.Text = resources.GetString("picCheck2.Text")
        Me.picCheck2.Visible = CType(resources.GetObject("picCheck2.Visible"), Boolean)
        '
        'lblProgress2
        '
        Me.lblProgress2.AccessibleDescription = resources.GetString("lblProgress2.AccessibleDescription")
        Me.lblProgress2.AccessibleName = resources.GetString("lblProgress2.AccessibleName")
        Me.lblProgress2.Anchor = CType(resources.GetObject("lblProgress2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblProgress2.AutoSize = CType(resources.GetObject("lblProgress2.AutoSize"), Boolean)
        Me.lblProgress2.Dock = CType(resources.GetObject("lblProgress2.Dock"), System.Windows.Forms.DockStyle)
        Me.lblProgress2.Enabled = CType(resources.GetObject("lblProgress2.Enabled"), Boolean)
        Me.lblProgress2.Font = CType(resources.GetObject("lblProgress2.Font"), System.Drawing.Font)
        Me.lblProgress2.Image = CType(resources.GetObject("lblProgress2.Image"), System.Drawing.Image)
        Me.lblProgress2.ImageAlign = CType(resources.GetObject("lblProgress2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblProgress2.ImageIndex = CType(resources.GetObject("lblProgress2.ImageIndex"), Integer)
        Me.lblProgress2.ImeMode = CType(resources.GetObject("lblProgress2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblProgress2.Location = CType(resources.GetObject("lblProgress2.Location"), System.Drawing.Point)
        Me.lblProgress2.Name = "lblProgress2"
        Me.lblProgress2.RightToLeft = CType(resources.GetObject("lblProgress2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblProgress2.Size = CType(resources.GetObject("lblProgress2.Size"), System.Drawing.Size)
        Me.lblProgress2.TabIndex = CType(resources.GetObject("lblProgress2.TabIndex"), Integer)
        Me.lblProgress2.Text = resources.GetString("lblProgress2.Text")
        Me.lblProgress2.TextAlign = CType(resources.GetObject("lblProgress2.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblProgress2.Visible = CType(resources.GetObject("lblProgress2.Visible"), Boolean)
        '
        'picCheck1
        '
        Me.picCheck1.AccessibleDescription = resources.GetString("picCheck1.AccessibleDescription")
        Me.picCheck1.AccessibleName = resources.GetString("picCheck1.AccessibleName")
        Me.picCheck1.Anchor = CType(resources.GetObject("picCheck1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picCheck1.BackgroundImage = CType(resources.GetObject("picCheck1.BackgroundImage"), System.Drawing.Image)
        Me.picCheck1.Dock = CType(resources.GetObject("picCheck1.Dock"), System.Windows.Forms.DockStyle)
        Me.picCheck1.Enabled = CType(resources.GetObject("picCheck1.Enabled"), Boolean)
        Me.picCheck1.Font = CType(resources.GetObject("picCheck1.Font"), System.Drawing.Font)
        Me.picCheck1.Image = CType(resources.GetObject("picCheck1.Image"), System.Drawing.Image)
        Me.picCheck1.ImeMode = CType(resources.GetObject("picCheck1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picCheck1.Location = CType(resources.GetObject("picCheck1.Location"), System.Drawing.Point)
        Me.picCheck1.Name = "picCheck1"
        Me.picCheck1.RightToLeft = CType(resources.GetObject("picCheck1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picCheck1.Size = CType(resources.GetObject("picCheck1.Size"), System.Drawing.Size)
        Me.picCheck1.SizeMode = CType(resources.GetObject("picCheck1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picCheck1.TabIndex = CType(resources.GetObject("picCheck1.TabIndex"), Integer)
        Me.picCheck1.TabStop = False
        Me.picCheck1.Text = resources.GetString("picCheck1.Text")
        Me.picCheck1.Visible = CType(resources.GetObject("picCheck1.Visible"), Boolean)
        '
        'lblProgress1
        '
        Me.lblProgress1.AccessibleDescription = resources.GetString("lblProgress1.AccessibleDescription")
        Me.lblProgress1.AccessibleName = resources.GetString("lblProgress1.AccessibleName")
        Me.lblProgress1.Anchor = CType(resources.GetObject("lblProgress1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblProgress1.AutoSize = CType(resources.GetObject("lblProgress1.AutoSize"), Boolean)
        Me.lblProgress1.Dock = CType(resources.GetObject("lblProgress1.Dock"), System.Windows.Forms.DockStyle)
        Me.lblProgress1.Enabled = CType(resources.GetObject("lblProgress1.Enabled"), Boolean)
        Me.lblProgress1.Font = CType(resources.GetObject("lblProgress1.Font"), System.Drawing.Font)
        Me.lblProgress1.Image = CType(resources.GetObject("lblProgress1.Image"), System.Drawing.Image)
        Me.lblProgress1.ImageAlign = CType(resources.GetObject("lblProgress1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblProgress1.ImageIndex = CType(resources.GetObject("lblProgress1.ImageIndex"), Integer)
        Me.lblProgress1.ImeMode = CType(resources.GetObject("lblProgress1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblProgress1.Location = CType(resources.GetObject("lblProgress1.Location"), System.Drawing.Point)
        Me.lblProgress1.Name = "lblProgress1"
        Me.lblProgress1.RightToLeft = CType(resources.GetObject("lblProgress1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblProgress1.Size = CType(resources.GetObject("lblProgress1.Size"), System.Drawing.Size)
        Me.lblProgress1.TabIndex = CType(resources.GetObject("lblProgress1.TabIndex"), Integer)
        Me.lblProgress1.Text = resources.GetString("lblProgress1.Text")
        Me.lblProgress1.TextAlign = CType(resources.GetObject("lblProgress1.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblProgress1.Visible = CType(resources.GetObject("lblProgress1.Visible"), Boolean)
        '
        'picCheck3
        '
        Me.picCheck3.AccessibleDescription = resources.GetString("picCheck3.AccessibleDescription")
        Me.picCheck3.AccessibleName = resources.GetString("picCheck3.AccessibleName")
        Me.picCheck3.Anchor = CType(resources.GetObject("picCheck3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picCheck3.BackgroundImage = CType(resources.GetObject("picCheck3.BackgroundImage"), System.Drawing.Image)
        Me.picCheck3.Dock = CType(resources.GetObject("picCheck3.Dock"), System.Windows.Forms.DockStyle)
        Me.picCheck3.Enabled = CType(resources.GetObject("picCheck3.Enabled"), Boolean)
        Me.picCheck3.Font = CType(resources.GetObject("picCheck3.Font"), System.Drawing.Font)
        Me.picCheck3.Image = CType(resources.GetObject("picCheck3.Image"), System.Drawing.Image)
        Me.picCheck3.ImeMode = CType(resources.GetObject("picCheck3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picCheck3.Location = CType(resources.GetObject("picCheck3.Location"), System.Drawing.Point)
        Me.picCheck3.Name = "picCheck3"
        Me.picCheck3.RightToLeft = CType(resources.GetObject("picCheck3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picCheck3.Size = CType(resources.GetObject("picCheck3.Size"), System.Drawing.Size)
        Me.picCheck3.SizeMode = CType(resources.GetObject("picCheck3.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picCheck3.TabIndex = CType(resources.GetObject("picCheck3.TabIndex"), Integer)
        Me.picCheck3.TabStop = False
        Me.picCheck3.Text = resources.GetString("picCheck3.Text")
        Me.picCheck3.Visible = CType(resources.GetObject("picCheck3.Visible"), Boolean)
        '
        'lblProgress3
        '
        Me.lblProgress3.AccessibleDescription = resources.GetString("lblProgress3.AccessibleDescription")
        Me.lblProgress3.AccessibleName = resources.GetString("lblProgress3.AccessibleName")
        Me.lblProgress3.Anchor = CType(resources.GetObject("lblProgress3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblProgress3.AutoSize = CType(resources.GetObject("lblProgress3.AutoSize"), Boolean)
        Me.lblProgress3.Dock = CType(resources.GetObject("lblProgress3.Dock"), System.Windows.Forms.DockStyle)
        Me.lblProgress3.Enabled = CType(resources.GetObject("lblProgress3.Enabled"), Boolean)
        Me.lblProgress3.Font = CType(resources.GetObject("lblProgress3.Font"), System.Drawing.Font)
        Me.lblProgress3.Image = CType(resources.GetObject("lblProgress3.Image"), System.Drawing.Image)
        Me.lblProgress3.ImageAlign = CType(resources.GetObject("lblProgress3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblProgress3.ImageIndex = CType(resources.GetObject("lblProgress3.ImageIndex"), Integer)
        Me.lblProgress3.ImeMode = CType(resources.GetObject("lblProgress3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblProgress3.Location = CType(resources.GetObject("lblProgress3.Location"), System.Drawing.Point)
        Me.lblProgress3.Name = "lblProgress3"
        Me.lblProgress3.RightToLeft = CType(resources.GetObject("lblProgress3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblProgress3.Size = CType(resources.GetObject("lblProgress3.Size"), System.Drawing.Size)
        Me.lblProgress3.TabIndex = CType(resources.GetObject("lblProgress3.TabIndex"), Integer)
        Me.lblProgress3.Text = resources.GetString("lblProgress3.Text")
        Me.lblProgress3.TextAlign = CType(resources.GetObject("lblProgress3.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblProgress3.Visible = CType(resources.GetObject("lblProgress3.Visible"), Boolean)
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = resources.GetString("btnExit.AccessibleDescription")
        Me.btnExit.AccessibleName = resources.GetString("btnExit.AccessibleName")
        Me.btnExit.Anchor = CType(resources.GetObject("btnExit.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackgroundImage = CType(resources.GetObject("btnExit.BackgroundImage"), System.Drawing.Image)
        Me.btnExit.Dock = CType(resources.GetObject("btnExit.Dock"), System.Windows.Forms.DockStyle)
        Me.btnExit.Enabled = CType(resources.GetObject("btnExit.Enabled"), Boolean)
        Me.btnExit.FlatStyle = CType(resources.GetObject("btnExit.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnExit.Font = CType(resources.GetObject("btnExit.Font"), System.Drawing.Font)
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = CType(resources.GetObject("btnExit.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnExit.ImageIndex = CType(resources.GetObject("btnExit.ImageIndex"), Integer)
        Me.btnExit.ImeMode = CType(resources.GetObject("btnExit.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnExit.Location = CType(resources.GetObject("btnExit.Location"), System.Drawing.Point)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.RightToLeft = CType(resources.GetObject("btnExit.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnExit.Size = CType(resources.GetObject("btnExit.Size"), System.Drawing.Size)
        Me.btnExit.TabIndex = CType(resources.GetObject("btnExit.TabIndex"), Integer)
        Me.btnExit.Text = resources.GetString("btnExit.Text")
        Me.btnExit.TextAlign = CType(resources.GetObject("btnExit.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnExit.Visible = CType(resources.GetObject("btnExit.Visible"), Boolean)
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
        Me.Panel1.Controls.Add(Me.cmbSex)
        Me.Panel1.Controls.Add(Me.dtpBirth)
        Me.Panel1.Controls.Add(Me.lblFix4)
        Me.Panel1.Controls.Add(Me.lblFix5)
        Me.Panel1.Controls.Add(Me.lblFix32)
        Me.Panel1.Controls.Add(Me.txtName2)
        Me.Panel1.Controls.Add(Me.tbcMain)
        Me.Panel1.Controls.Add(Me.lblFix31)
        Me.Panel1.Controls.Add(Me.lblFix2)
        Me.Panel1.Controls.Add(Me.txtName1)
        Me.Panel1.Controls.Add(Me.txtKarte)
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
        'cmbSex
        '
        Me.cmbSex.AccessibleDescription = resources.GetString("cmbSex.AccessibleDescription")
        Me.cmbSex.AccessibleName = resources.GetString("cmbSex.AccessibleName")
        Me.cmbSex.Anchor = CType(resources.GetObject("cmbSex.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbSex.BackgroundImage = CType(resources.GetObject("cmbSex.BackgroundImage"), System.Drawing.Image)
        Me.cmbSex.Dock = CType(resources.GetObject("cmbSex.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSex.Enabled = CType(resources.GetObject("cmbSex.Enabled"), Boolean)
        Me.cmbSex.Font = CType(resources.GetObject("cmbSex.Font"), System.Drawing.Font)
        Me.cmbSex.ImeMode = CType(resources.GetObject("cmbSex.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbSex.IntegralHeight = CType(resources.GetObject("cmbSex.IntegralHeight"), Boolean)
        Me.cmbSex.ItemHeight = CType(resources.GetObject("cmbSex.ItemHeight"), Integer)
        Me.cmbSex.Items.AddRange(New Object() {resources.GetString("cmbSex.Items"), resources.GetString("cmbSex.Items1"), resources.GetString("cmbSex.Items2")})
        Me.cmbSex.Location = CType(resources.GetObject("cmbSex.Location"), System.Drawing.Point)
        Me.cmbSex.MaxDropDownItems = CType(resources.GetObject("cmbSex.MaxDropDownItems"), Integer)
        Me.cmbSex.MaxLength = CType(resources.GetObject("cmbSex.MaxLength"), Integer)
        Me.cmbSex.Name = "cmbSex"
        Me.cmbSex.RightToLeft = CType(resources.GetObject("cmbSex.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbSex.Size = CType(resources.GetObject("cmbSex.Size"), System.Drawing.Size)
        Me.cmbSex.TabIndex = CType(resources.GetObject("cmbSex.TabIndex"), Integer)
        Me.cmbSex.Text = resources.GetString("cmbSex.Text")
        Me.cmbSex.Visible = CType(resources.GetObject("cmbSex.Visible"), Boolean)
        '
        'dtpBirth
        '
        Me.dtpBirth.AccessibleDescription = resources.GetString("dtpBirth.AccessibleDescription")
        Me.dtpBirth.AccessibleName = resources.GetString("dtpBirth.AccessibleName")
        Me.dtpBirth.Anchor = CType(resources.GetObject("dtpBirth.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpBirth.BackgroundImage = CType(resources.GetObject("dtpBirth.BackgroundImage"), System.Drawing.Image)
        Me.dtpBirth.CalendarFont = CType(resources.GetObject("dtpBirth.CalendarFont"), System.Drawing.Font)
        Me.dtpBirth.Dock = CType(resources.GetObject("dtpBirth.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpBirth.DropDownAlign = CType(resources.GetObject("dtpBirth.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpBirth.Enabled = CType(resources.GetObject("dtpBirth.Enabled"), Boolean)
        Me.dtpBirth.Font = CType(resources.GetObject("dtpBirth.Font"), System.Drawing.Font)
        Me.dtpBirth.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpBirth.ImeMode = CType(resources.GetObject("dtpBirth.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpBirth.Location = CType(resources.GetObject("dtpBirth.Location"), System.Drawing.Point)
        Me.dtpBirth.Name = "dtpBirth"
        Me.dtpBirth.RightToLeft = CType(resources.GetObject("dtpBirth.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpBirth.Size = CType(resources.GetObject("dtpBirth.Size"), System.Drawing.Size)
        Me.dtpBirth.TabIndex = CType(resources.GetObject("dtpBirth.TabIndex"), Integer)
        Me.dtpBirth.Visible = CType(resources.GetObject("dtpBirth.Visible"), Boolean)
        '
        'lblFix4
        '
        Me.lblFix4.AccessibleDescription = resources.GetString("lblFix4.AccessibleDescription")
        Me.lblFix4.AccessibleName = resources.GetString("lblFix4.AccessibleName")
        Me.lblFix4.Anchor = CType(resources.GetObject("lblFix4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix4.AutoSize = CType(resources.GetObject("lblFix4.AutoSize"), Boolean)
        Me.lblFix4.Dock = CType(resources.GetObject("lblFix4.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix4.Enabled = CType(resources.GetObject("lblFix4.Enabled"), Boolean)
        Me.lblFix4.Font = CType(resources.GetObject("lblFix4.Font"), System.Drawing.Font)
        Me.lblFix4.Image = CType(resources.GetObject("lblFix4.Image"), System.Drawing.Image)
        Me.lblFix4.ImageAlign = CType(resources.GetObject("lblFix4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix4.ImageIndex = CType(resources.GetObject("lblFix4.ImageIndex"), Integer)
        Me.lblFix4.ImeMode = CType(resources.GetObject("lblFix4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix4.Location = CType(resources.GetObject("lblFix4.Location"), System.Drawing.Point)
        Me.lblFix4.Name = "lblFix4"
        Me.lblFix4.RightToLeft = CType(resources.GetObject("lblFix4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix4.Size = CType(resources.GetObject("lblFix4.Size"), System.Drawing.Size)
        Me.lblFix4.TabIndex = CType(resources.GetObject("lblFix4.TabIndex"), Integer)
        Me.lblFix4.Text = resources.GetString("lblFix4.Text")
        Me.lblFix4.TextAlign = CType(resources.GetObject("lblFix4.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix4.Visible = CType(resources.GetObject("lblFix4.Visible"), Boolean)
        '
        'lblFix5
        '
        Me.lblFix5.AccessibleDescription = resources.GetString("lblFix5.AccessibleDescription")
        Me.lblFix5.AccessibleName = resources.GetString("lblFix5.AccessibleName")
        Me.lblFix5.Anchor = CType(resources.GetObject("lblFix5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix5.AutoSize = CType(resources.GetObject("lblFix5.AutoSize"), Boolean)
        Me.lblFix5.Dock = CType(resources.GetObject("lblFix5.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix5.Enabled = CType(resources.GetObject("lblFix5.Enabled"), Boolean)
        Me.lblFix5.Font = CType(resources.GetObject("lblFix5.Font"), System.Drawing.Font)
        Me.lblFix5.Image = CType(resources.GetObject("lblFix5.Image"), System.Drawing.Image)
        Me.lblFix5.ImageAlign = CType(resources.GetObject("lblFix5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix5.ImageIndex = CType(resources.GetObject("lblFix5.ImageIndex"), Integer)
        Me.lblFix5.ImeMode = CType(resources.GetObject("lblFix5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix5.Location = CType(resources.GetObject("lblFix5.Location"), System.Drawing.Point)
        Me.lblFix5.Name = "lblFix5"
        Me.lblFix5.RightToLeft = CType(resources.GetObject("lblFix5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix5.Size = CType(resources.GetObject("lblFix5.Size"), System.Drawing.Size)
        Me.lblFix5.TabIndex = CType(resources.GetObject("lblFix5.TabIndex"), Integer)
        Me.lblFix5.Text = resources.GetString("lblFix5.Text")
        Me.lblFix5.TextAlign = CType(resources.GetObject("lblFix5.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix5.Visible = CType(resources.GetObject("lblFix5.Visible"), Boolean)
        '
        'lblFix32
        '
        Me.lblFix32.AccessibleDescription = resources.GetString("lblFix32.AccessibleDescription")
        Me.lblFix32.AccessibleName = resources.GetString("lblFix32.AccessibleName")
        Me.lblFix32.Anchor = CType(resources.GetObject("lblFix32.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix32.AutoSize = CType(resources.GetObject("lblFix32.AutoSize"), Boolean)
        Me.lblFix32.Dock = CType(resources.GetObject("lblFix32.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix32.Enabled = CType(resources.GetObject("lblFix32.Enabled"), Boolean)
        Me.lblFix32.Font = CType(resources.GetObject("lblFix32.Font"), System.Drawing.Font)
        Me.lblFix32.Image = CType(resources.GetObject("lblFix32.Image"), System.Drawing.Image)
        Me.lblFix32.ImageAlign = CType(resources.GetObject("lblFix32.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix32.ImageIndex = CType(resources.GetObject("lblFix32.ImageIndex"), Integer)
        Me.lblFix32.ImeMode = CType(resources.GetObject("lblFix32.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix32.Location = CType(resources.GetObject("lblFix32.Location"), System.Drawing.Point)
        Me.lblFix32.Name = "lblFix32"
        Me.lblFix32.RightToLeft = CType(resources.GetObject("lblFix32.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix32.Size = CType(resources.GetObject("lblFix32.Size"), System.Drawing.Size)
        Me.lblFix32.TabIndex = CType(resources.GetObject("lblFix32.TabIndex"), Integer)
        Me.lblFix32.Text = resources.GetString("lblFix32.Text")
        Me.lblFix32.TextAlign = CType(resources.GetObject("lblFix32.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix32.Visible = CType(resources.GetObject("lblFix32.Visible"), Boolean)
        '
        'txtName2
        '
        Me.txtName2.AccessibleDescription = resources.GetString("txtName2.AccessibleDescription")
        Me.txtName2.AccessibleName = resources.GetString("txtName2.AccessibleName")
        Me.txtName2.Anchor = CType(resources.GetObject("txtName2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtName2.AutoSize = CType(resources.GetObject("txtName2.AutoSize"), Boolean)
        Me.txtName2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtName2.BackgroundImage = CType(resources.GetObject("txtName2.BackgroundImage"), System.Drawing.Image)
        Me.txtName2.Dock = CType(resources.GetObject("txtName2.Dock"), System.Windows.Forms.DockStyle)
        Me.txtName2.Enabled = CType(resources.GetObject("txtName2.Enabled"), Boolean)
        Me.txtName2.Font = CType(resources.GetObject("txtName2.Font"), System.Drawing.Font)
        Me.txtName2.ImeMode = CType(resources.GetObject("txtName2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtName2.Location = CType(resources.GetObject("txtName2.Location"), System.Drawing.Point)
        Me.txtName2.MaxLength = CType(resources.GetObject("txtName2.MaxLength"), Integer)
        Me.txtName2.Multiline = CType(resources.GetObject("txtName2.Multiline"), Boolean)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.PasswordChar = CType(resources.GetObject("txtName2.PasswordChar"), Char)
        Me.txtName2.RightToLeft = CType(resources.GetObject("txtName2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtName2.ScrollBars = CType(resources.GetObject("txtName2.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtName2.Size = CType(resources.GetObject("txtName2.Size"), System.Drawing.Size)
        Me.txtName2.TabIndex = CType(resources.GetObject("txtName2.TabIndex"), Integer)
        Me.txtName2.Text = resources.GetString("txtName2.Text")
        Me.txtName2.TextAlign = CType(resources.GetObject("txtName2.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtName2.Visible = CType(resources.GetObject("txtName2.Visible"), Boolean)
        Me.txtName2.WordWrap = CType(resources.GetObject("txtName2.WordWrap"), Boolean)
        '
        'tbcMain
        '
        Me.tbcMain.AccessibleDescription = resources.GetString("tbcMain.AccessibleDescription")
        Me.tbcMain.AccessibleName = resources.GetString("tbcMain.AccessibleName")
        Me.tbcMain.Alignment = CType(resources.GetObject("tbcMain.Alignment"), System.Windows.Forms.TabAlignment)
        Me.tbcMain.Anchor = CType(resources.GetObject("tbcMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tbcMain.Appearance = CType(resources.GetObject("tbcMain.Appearance"), System.Windows.Forms.TabAppearance)
        Me.tbcMain.BackgroundImage = CType(resources.GetObject("tbcMain.BackgroundImage"), System.Drawing.Image)
        Me.tbcMain.Controls.Add(Me.tabPg1)
        Me.tbcMain.Controls.Add(Me.tabPg2)
        Me.tbcMain.Controls.Add(Me.tabPg3)
        Me.tbcMain.Dock = CType(resources.GetObject("tbcMain.Dock"), System.Windows.Forms.DockStyle)
        Me.tbcMain.Enabled = CType(resources.GetObject("tbcMain.Enabled"), Boolean)
        Me.tbcMain.Font = CType(resources.GetObject("tbcMain.Font"), System.Drawing.Font)
        Me.tbcMain.ImeMode = CType(resources.GetObject("tbcMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tbcMain.ItemSize = CType(resources.GetObject("tbcMain.ItemSize"), System.Drawing.Size)
        Me.tbcMain.Location = CType(resources.GetObject("tbcMain.Location"), System.Drawing.Point)
        Me.tbcMain.Multiline = True
        Me.tbcMain.Name = "tbcMain"
        Me.tbcMain.Padding = CType(resources.GetObject("tbcMain.Padding"), System.Drawing.Point)
        Me.tbcMain.RightToLeft = CType(resources.GetObject("tbcMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tbcMain.SelectedIndex = 0
        Me.tbcMain.ShowToolTips = CType(resources.GetObject("tbcMain.ShowToolTips"), Boolean)
        Me.tbcMain.Size = CType(resources.GetObject("tbcMain.Size"), System.Drawing.Size)
        Me.tbcMain.TabIndex = CType(resources.GetObject("tbcMain.TabIndex"), Integer)
        Me.tbcMain.Text = resources.GetString("tbcMain.Text")
        Me.tbcMain.Visible = CType(resources.GetObject("tbcMain.Visible"), Boolean)
        '
        'tabPg1
        '
        Me.tabPg1.AccessibleDescription = resources.GetString("tabPg1.AccessibleDescription")
        Me.tabPg1.AccessibleName = resources.GetString("tabPg1.AccessibleName")
        Me.tabPg1.Anchor = CType(resources.GetObject("tabPg1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tabPg1.AutoScroll = CType(resources.GetObject("tabPg1.AutoScroll"), Boolean)
        Me.tabPg1.AutoScrollMargin = CType(resources.GetObject("tabPg1.AutoScrollMargin"), System.Drawing.Size)
        Me.tabPg1.AutoScrollMinSize = CType(resources.GetObject("tabPg1.AutoScrollMinSize"), System.Drawing.Size)
        Me.tabPg1.BackgroundImage = CType(resources.GetObject("tabPg1.BackgroundImage"), System.Drawing.Image)
        Me.tabPg1.Controls.Add(Me.tlbFolder)
        Me.tabPg1.Controls.Add(Me.trvGroup)
        Me.tabPg1.Dock = CType(resources.GetObject("tabPg1.Dock"), System.Windows.Forms.DockStyle)
        Me.tabPg1.Enabled = CType(resources.GetObject("tabPg1.Enabled"), Boolean)
        Me.tabPg1.Font = CType(resources.GetObject("tabPg1.Font"), System.Drawing.Font)
        Me.tabPg1.ImageIndex = CType(resources.GetObject("tabPg1.ImageIndex"), Integer)
        Me.tabPg1.ImeMode = CType(resources.GetObject("tabPg1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabPg1.Location = CType(resources.GetObject("tabPg1.Location"), System.Drawing.Point)
        Me.tabPg1.Name = "tabPg1"
        Me.tabPg1.RightToLeft = CType(resources.GetObject("tabPg1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabPg1.Size = CType(resources.GetObject("tabPg1.Size"), System.Drawing.Size)
        Me.tabPg1.TabIndex = CType(resources.GetObject("tabPg1.TabIndex"), Integer)
        Me.tabPg1.Text = resources.GetString("tabPg1.Text")
        Me.tabPg1.ToolTipText = resources.GetString("tabPg1.ToolTipText")
        Me.tabPg1.Visible = CType(resources.GetObject("tabPg1.Visible"), Boolean)
        '
        'tlbFolder
        '
        Me.tlbFolder.AccessibleDescription = resources.GetString("tlbFolder.AccessibleDescription")
        Me.tlbFolder.AccessibleName = resources.GetString("tlbFolder.AccessibleName")
        Me.tlbFolder.Anchor = CType(resources.GetObject("tlbFolder.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tlbFolder.Appearance = CType(resources.GetObject("tlbFolder.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.tlbFolder.AutoSize = CType(resources.GetObject("tlbFolder.AutoSize"), Boolean)
        Me.tlbFolder.BackgroundImage = CType(resources.GetObject("tlbFolder.BackgroundImage"), System.Drawing.Image)
        Me.tlbFolder.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton0, Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3})
        Me.tlbFolder.ButtonSize = CType(resources.GetObject("tlbFolder.ButtonSize"), System.Drawing.Size)
        Me.tlbFolder.Dock = CType(resources.GetObject("tlbFolder.Dock"), System.Windows.Forms.DockStyle)
        Me.tlbFolder.DropDownArrows = CType(resources.GetObject("tlbFolder.DropDownArrows"), Boolean)
        Me.tlbFolder.Enabled = CType(resources.GetObject("tlbFolder.Enabled"), Boolean)
        Me.tlbFolder.Font = CType(resources.GetObject("tlbFolder.Font"), System.Drawing.Font)
        Me.tlbFolder.ImageList = Me.imgLstTlbTree
        Me.tlbFolder.ImeMode = CType(resources.GetObject("tlbFolder.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tlbFolder.Location = CType(resources.GetObject("tlbFolder.Location"), System.Drawing.Point)
        Me.tlbFolder.Name = "tlbFolder"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
End Class
