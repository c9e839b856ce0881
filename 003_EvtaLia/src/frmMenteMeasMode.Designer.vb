Partial Class frmMenteMeasMode
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナによって生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMenteMeasMode))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.btnExit = New System.Windows.Forms.Button
        Me.grpBoxMain = New System.Windows.Forms.GroupBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEntry = New System.Windows.Forms.Button
        Me.grpBoxSub = New System.Windows.Forms.GroupBox
        Me.cmbMM6 = New System.Windows.Forms.ComboBox
        Me.cmbHH6 = New System.Windows.Forms.ComboBox
        Me.cmbMM5 = New System.Windows.Forms.ComboBox
        Me.cmbHH5 = New System.Windows.Forms.ComboBox
        Me.cmbMM4 = New System.Windows.Forms.ComboBox
        Me.cmbHH4 = New System.Windows.Forms.ComboBox
        Me.cmbMM3 = New System.Windows.Forms.ComboBox
        Me.cmbHH3 = New System.Windows.Forms.ComboBox
        Me.cmbMM2 = New System.Windows.Forms.ComboBox
        Me.cmbHH2 = New System.Windows.Forms.ComboBox
        Me.cmbMM1 = New System.Windows.Forms.ComboBox
        Me.cmbHH1 = New System.Windows.Forms.ComboBox
        Me.cmbInterval6 = New System.Windows.Forms.ComboBox
        Me.cmbInterval5 = New System.Windows.Forms.ComboBox
        Me.cmbInterval4 = New System.Windows.Forms.ComboBox
        Me.cmbInterval3 = New System.Windows.Forms.ComboBox
        Me.cmbInterval2 = New System.Windows.Forms.ComboBox
        Me.cmbInterval1 = New System.Windows.Forms.ComboBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblFix1 = New System.Windows.Forms.Label
        Me.lblFix9 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblFix8 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblFix7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblFix6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblFix5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblFix3 = New System.Windows.Forms.Label
        Me.lblFix2 = New System.Windows.Forms.Label
        Me.lblFix4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.vasMain = New FarPoint.Win.Spread.FpSpread
        Me.vasMain_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grpBoxMain.SuspendLayout()
        Me.grpBoxSub.SuspendLayout()
        CType(Me.vasMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vasMain_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'grpBoxMain
        '
        Me.grpBoxMain.AccessibleDescription = resources.GetString("grpBoxMain.AccessibleDescription")
        Me.grpBoxMain.AccessibleName = resources.GetString("grpBoxMain.AccessibleName")
        Me.grpBoxMain.Anchor = CType(resources.GetObject("grpBoxMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBoxMain.BackgroundImage = CType(resources.GetObject("grpBoxMain.BackgroundImage"), System.Drawing.Image)
        Me.grpBoxMain.Controls.Add(Me.btnDelete)
        Me.grpBoxMain.Controls.Add(Me.btnEntry)
        Me.grpBoxMain.Controls.Add(Me.grpBoxSub)
        Me.grpBoxMain.Controls.Add(Me.vasMain)
        Me.grpBoxMain.Dock = CType(resources.GetObject("grpBoxMain.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBoxMain.Enabled = CType(resources.GetObject("grpBoxMain.Enabled"), Boolean)
        Me.grpBoxMain.Font = CType(resources.GetObject("grpBoxMain.Font"), System.Drawing.Font)
        Me.grpBoxMain.ImeMode = CType(resources.GetObject("grpBoxMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBoxMain.Location = CType(resources.GetObject("grpBoxMain.Location"), System.Drawing.Point)
        Me.grpBoxMain.Name = "grpBoxMain"
        Me.grpBoxMain.RightToLeft = CType(resources.GetObject("grpBoxMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBoxMain.Size = CType(resources.GetObject("grpBoxMain.Size"), System.Drawing.Size)
        Me.grpBoxMain.TabIndex = CType(resources.GetObject("grpBoxMain.TabIndex"), Integer)
        Me.grpBoxMain.TabStop = False
        Me.grpBoxMain.Text = resources.GetString("grpBoxMain.Text")
        Me.grpBoxMain.Visible = CType(resources.GetObject("grpBoxMain.Visible"), Boolean)
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleDescription = resources.GetString("btnDelete.AccessibleDescription")
        Me.btnDelete.AccessibleName = resources.GetString("btnDelete.AccessibleName")
        Me.btnDelete.Anchor = CType(resources.GetObject("btnDelete.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackgroundImage = CType(resources.GetObject("btnDelete.BackgroundImage"), System.Drawing.Image)
        Me.btnDelete.Dock = CType(resources.GetObject("btnDelete.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDelete.Enabled = CType(resources.GetObject("btnDelete.Enabled"), Boolean)
        Me.btnDelete.FlatStyle = CType(resources.GetObject("btnDelete.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDelete.Font = CType(resources.GetObject("btnDelete.Font"), System.Drawing.Font)
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageAlign = CType(resources.GetObject("btnDelete.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDelete.ImageIndex = CType(resources.GetObject("btnDelete.ImageIndex"), Integer)
        Me.btnDelete.ImeMode = CType(resources.GetObject("btnDelete.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDelete.Location = CType(resources.GetObject("btnDelete.Location"), System.Drawing.Point)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RightToLeft = CType(resources.GetObject("btnDelete.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDelete.Size = CType(resources.GetObject("btnDelete.Size"), System.Drawing.Size)
        Me.btnDelete.TabIndex = CType(resources.GetObject("btnDelete.TabIndex"), Integer)
        Me.btnDelete.Text = resources.GetString("btnDelete.Text")
        Me.btnDelete.TextAlign = CType(resources.GetObject("btnDelete.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDelete.Visible = CType(resources.GetObject("btnDelete.Visible"), Boolean)
        '
        'btnEntry
        '
        Me.btnEntry.AccessibleDescription = resources.GetString("btnEntry.AccessibleDescription")
        Me.btnEntry.AccessibleName = resources.GetString("btnEntry.AccessibleName")
        Me.btnEntry.Anchor = CType(resources.GetObject("btnEntry.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnEntry.BackgroundImage = CType(resources.GetObject("btnEntry.BackgroundImage"), System.Drawing.Image)
        Me.btnEntry.Dock = CType(resources.GetObject("btnEntry.Dock"), System.Windows.Forms.DockStyle)
        Me.btnEntry.Enabled = CType(resources.GetObject("btnEntry.Enabled"), Boolean)
        Me.btnEntry.FlatStyle = CType(resources.GetObject("btnEntry.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnEntry.Font = CType(resources.GetObject("btnEntry.Font"), System.Drawing.Font)
        Me.btnEntry.Image = CType(resources.GetObject("btnEntry.Image"), System.Drawing.Image)
        Me.btnEntry.ImageAlign = CType(resources.GetObject("btnEntry.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnEntry.ImageIndex = CType(resources.GetObject("btnEntry.ImageIndex"), Integer)
        Me.btnEntry.ImeMode = CType(resources.GetObject("btnEntry.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnEntry.Location = CType(resources.GetObject("btnEntry.Location"), System.Drawing.Point)
        Me.btnEntry.Name = "btnEntry"
        Me.btnEntry.RightToLeft = CType(resources.GetObject("btnEntry.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnEntry.Size = CType(resources.GetObject("btnEntry.Size"), System.Drawing.Size)
        Me.btnEntry.TabIndex = CType(resources.GetObject("btnEntry.TabIndex"), Integer)
        Me.btnEntry.Text = resources.GetString("btnEntry.Text")
        Me.btnEntry.TextAlign = CType(resources.GetObject("btnEntry.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnEntry.Visible = CType(resources.GetObject("btnEntry.Visible"), Boolean)
        '
        'grpBoxSub
        '
        Me.grpBoxSub.AccessibleDescription = resources.GetString("grpBoxSub.AccessibleDescription")
        Me.grpBoxSub.AccessibleName = resources.GetString("grpBoxSub.AccessibleName")
        Me.grpBoxSub.Anchor = CType(resources.GetObject("grpBoxSub.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBoxSub.BackgroundImage = CType(resources.GetObject("grpBoxSub.BackgroundImage"), System.Drawing.Image)
        Me.grpBoxSub.Controls.Add(Me.cmbMM6)
        Me.grpBoxSub.Controls.Add(Me.cmbHH6)
        Me.grpBoxSub.Controls.Add(Me.cmbMM5)
        Me.grpBoxSub.Controls.Add(Me.cmbHH5)
        Me.grpBoxSub.Controls.Add(Me.cmbMM4)
        Me.grpBoxSub.Controls.Add(Me.cmbHH4)
        Me.grpBoxSub.Controls.Add(Me.cmbMM3)
        Me.grpBoxSub.Controls.Add(Me.cmbHH3)
        Me.grpBoxSub.Controls.Add(Me.cmbMM2)
        Me.grpBoxSub.Controls.Add(Me.cmbHH2)
        Me.grpBoxSub.Controls.Add(Me.cmbMM1)
        Me.grpBoxSub.Controls.Add(Me.cmbHH1)
        Me.grpBoxSub.Controls.Add(Me.cmbInterval6)
        Me.grpBoxSub.Controls.Add(Me.cmbInterval5)
        Me.grpBoxSub.Controls.Add(Me.cmbInterval4)
        Me.grpBoxSub.Controls.Add(Me.cmbInterval3)
        Me.grpBoxSub.Controls.Add(Me.cmbInterval2)
        Me.grpBoxSub.Controls.Add(Me.cmbInterval1)
        Me.grpBoxSub.Controls.Add(Me.txtID)
        Me.grpBoxSub.Controls.Add(Me.txtName)
        Me.grpBoxSub.Controls.Add(Me.lblFix1)
        Me.grpBoxSub.Controls.Add(Me.lblFix9)
        Me.grpBoxSub.Controls.Add(Me.Label14)
        Me.grpBoxSub.Controls.Add(Me.lblFix8)
        Me.grpBoxSub.Controls.Add(Me.Label12)
        Me.grpBoxSub.Controls.Add(Me.lblFix7)
        Me.grpBoxSub.Controls.Add(Me.Label10)
        Me.grpBoxSub.Controls.Add(Me.lblFix6)
        Me.grpBoxSub.Controls.Add(Me.Label8)
        Me.grpBoxSub.Controls.Add(Me.lblFix5)
        Me.grpBoxSub.Controls.Add(Me.Label6)
        Me.grpBoxSub.Controls.Add(Me.lblFix3)
        Me.grpBoxSub.Controls.Add(Me.lblFix2)
        Me.grpBoxSub.Controls.Add(Me.lblFix4)
        Me.grpBoxSub.Controls.Add(Me.Label1)
        Me.grpBoxSub.Dock = CType(resources.GetObject("grpBoxSub.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBoxSub.Enabled = CType(resources.GetObject("grpBoxSub.Enabled"), Boolean)
        Me.grpBoxSub.Font = CType(resources.GetObject("grpBoxSub.Font"), System.Drawing.Font)
        Me.grpBoxSub.ImeMode = CType(resources.GetObject("grpBoxSub.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBoxSub.Location = CType(resources.GetObject("grpBoxSub.Location"), System.Drawing.Point)
        Me.grpBoxSub.Name = "grpBoxSub"
        Me.grpBoxSub.RightToLeft = CType(resources.GetObject("grpBoxSub.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBoxSub.Size = CType(resources.GetObject("grpBoxSub.Size"), System.Drawing.Size)
        Me.grpBoxSub.TabIndex = CType(resources.GetObject("grpBoxSub.TabIndex"), Integer)
        Me.grpBoxSub.TabStop = False
        Me.grpBoxSub.Text = resources.GetString("grpBoxSub.Text")
        Me.grpBoxSub.Visible = CType(resources.GetObject("grpBoxSub.Visible"), Boolean)
        '
        'cmbMM6
        '
        Me.cmbMM6.AccessibleDescription = resources.GetString("cmbMM6.AccessibleDescription")
        Me.cmbMM6.AccessibleName = resources.GetString("cmbMM6.AccessibleName")
        Me.cmbMM6.Anchor = CType(resources.GetObject("cmbMM6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbMM6.BackgroundImage = CType(resources.GetObject("cmbMM6.BackgroundImage"), System.Drawing.Image)
        Me.cmbMM6.Dock = CType(resources.GetObject("cmbMM6.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbMM6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMM6.Enabled = CType(resources.GetObject("cmbMM6.Enabled"), Boolean)
        Me.cmbMM6.Font = CType(resources.GetObject("cmbMM6.Font"), System.Drawing.Font)
        Me.cmbMM6.ImeMode = CType(resources.GetObject("cmbMM6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbMM6.IntegralHeight = CType(resources.GetObject("cmbMM6.IntegralHeight"), Boolean)
        Me.cmbMM6.ItemHeight = CType(resources.GetObject("cmbMM6.ItemHeight"), Integer)
        Me.cmbMM6.Items.AddRange(New Object() {resources.GetString("cmbMM6.Items"), resources.GetString("cmbMM6.Items1"), resources.GetString("cmbMM6.Items2"), resources.GetString("cmbMM6.Items3"), resources.GetString("cmbMM6.Items4"), resources.GetString("cmbMM6.Items5"), resources.GetString("cmbMM6.Items6"), resources.GetString("cmbMM6.Items7"), resources.GetString("cmbMM6.Items8"), resources.GetString("cmbMM6.Items9"), resources.GetString("cmbMM6.Items10"), resources.GetString("cmbMM6.Items11"), resources.GetString("cmbMM6.Items12"), resources.GetString("cmbMM6.Items13"), resources.GetString("cmbMM6.Items14"), resources.GetString("cmbMM6.Items15"), resources.GetString("cmbMM6.Items16"), resources.GetString("cmbMM6.Items17"), resources.GetString("cmbMM6.Items18"), resources.GetString("cmbMM6.Items19"), resources.GetString("cmbMM6.Items20"), resources.GetString("cmbMM6.Items21"), resources.GetString("cmbMM6.Items22"), resources.GetString("cmbMM6.Items23"), resources.GetString("cmbMM6.Items24"), resources.GetString("cmbMM6.Items25"), resources.GetString("cmbMM6.Items26"), resources.GetString("cmbMM6.Items27"), resources.GetString("cmbMM6.Items28"), resources.GetString("cmbMM6.Items29"), resources.GetString("cmbMM6.Items30"), resources.GetString("cmbMM6.Items31"), resources.GetString("cmbMM6.Items32"), resources.GetString("cmbMM6.Items33"), resources.GetString("cmbMM6.Items34"), resources.GetString("cmbMM6.Items35"), resources.GetString("cmbMM6.Items36"), resources.GetString("cmbMM6.Items37"), resources.GetString("cmbMM6.Items38"), resources.GetString("cmbMM6.Items39"), resources.GetString("cmbMM6.Items40"), resources.GetString("cmbMM6.Items41"), resources.GetString("cmbMM6.Items42"), resources.GetString("cmbMM6.Items43"), resources.GetString("cmbMM6.Items44"), resources.GetString("cmbMM6.Items45"), resources.GetString("cmbMM6.Items46"), resources.GetString("cmbMM6.Items47"), resources.GetString("cmbMM6.Items48"), resources.GetString("cmbMM6.Items49"), resources.GetString("cmbMM6.Items50"), resources.GetString("cmbMM6.Items51"), resources.GetString("cmbMM6.Items52"), resources.GetString("cmbMM6.Items53"), resources.GetString("cmbMM6.Items54"), resources.GetString("cmbMM6.Items55"), resources.GetString("cmbMM6.Items56"), resources.GetString("cmbMM6.Items57"), resources.GetString("cmbMM6.Items58"), resources.GetString("cmbMM6.Items59"), resources.GetString("cmbMM6.Items60")})
        Me.cmbMM6.Location = CType(resources.GetObject("cmbMM6.Location"), System.Drawing.Point)
        Me.cmbMM6.MaxDropDownItems = CType(resources.GetObject("cmbMM6.MaxDropDownItems"), Integer)
        Me.cmbMM6.MaxLength = CType(resources.GetObject("cmbMM6.MaxLength"), Integer)
        Me.cmbMM6.Name = "cmbMM6"
        Me.cmbMM6.RightToLeft = CType(resources.GetObject("cmbMM6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbMM6.Size = CType(resources.GetObject("cmbMM6.Size"), System.Drawing.Size)
        Me.cmbMM6.TabIndex = CType(resources.GetObject("cmbMM6.TabIndex"), Integer)
        Me.cmbMM6.Text = resources.GetString("cmbMM6.Text")
        Me.cmbMM6.Visible = CType(resources.GetObject("cmbMM6.Visible"), Boolean)
        '
        'cmbHH6
        '
        Me.cmbHH6.AccessibleDescription = resources.GetString("cmbHH6.AccessibleDescription")
        Me.cmbHH6.AccessibleName = resources.GetString("cmbHH6.AccessibleName")
        Me.cmbHH6.Anchor = CType(resources.GetObject("cmbHH6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbHH6.BackgroundImage = CType(resources.GetObject("cmbHH6.BackgroundImage"), System.Drawing.Image)
        Me.cmbHH6.Dock = CType(resources.GetObject("cmbHH6.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbHH6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHH6.Enabled = CType(resources.GetObject("cmbHH6.Enabled"), Boolean)
        Me.cmbHH6.Font = CType(resources.GetObject("cmbHH6.Font"), System.Drawing.Font)
        Me.cmbHH6.ImeMode = CType(resources.GetObject("cmbHH6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbHH6.IntegralHeight = CType(resources.GetObject("cmbHH6.IntegralHeight"), Boolean)
        Me.cmbHH6.ItemHeight = CType(resources.GetObject("cmbHH6.ItemHeight"), Integer)
        Me.cmbHH6.Items.AddRange(New Object() {resources.GetString("cmbHH6.Items"), resources.GetString("cmbHH6.Items1"), resources.GetString("cmbHH6.Items2"), resources.GetString("cmbHH6.Items3"), resources.GetString("cmbHH6.Items4"), resources.GetString("cmbHH6.Items5"), resources.GetString("cmbHH6.Items6"), resources.GetString("cmbHH6.Items7"), resources.GetString("cmbHH6.Items8"), resources.GetString("cmbHH6.Items9"), resources.GetString("cmbHH6.Items10"), resources.GetString("cmbHH6.Items11"), resources.GetString("cmbHH6.Items12"), resources.GetString("cmbHH6.Items13"), resources.GetString("cmbHH6.Items14"), resources.GetString("cmbHH6.Items15"), resources.GetString("cmbHH6.Items16"), resources.GetString("cmbHH6.Items17"), resources.GetString("cmbHH6.Items18"), resources.GetString("cmbHH6.Items19"), resources.GetString("cmbHH6.Items20"), resources.GetString("cmbHH6.Items21"), resources.GetString("cmbHH6.Items22"), resources.GetString("cmbHH6.Items23"), resources.GetString("cmbHH6.Items24")})
        Me.cmbHH6.Location = CType(resources.GetObject("cmbHH6.Location"), System.Drawing.Point)
        Me.cmbHH6.MaxDropDownItems = CType(resources.GetObject("cmbHH6.MaxDropDownItems"), Integer)
        Me.cmbHH6.MaxLength = CType(resources.GetObject("cmbHH6.MaxLength"), Integer)
        Me.cmbHH6.Name = "cmbHH6"
        Me.cmbHH6.RightToLeft = CType(resources.GetObject("cmbHH6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbHH6.Size = CType(resources.GetObject("cmbHH6.Size"), System.Drawing.Size)
        Me.cmbHH6.TabIndex = CType(resources.GetObject("cmbHH6.TabIndex"), Integer)
        Me.cmbHH6.Text = resources.GetString("cmbHH6.Text")
        Me.cmbHH6.Visible = CType(resources.GetObject("cmbHH6.Visible"), Boolean)
        '
        'cmbMM5
        '
        Me.cmbMM5.AccessibleDescription = resources.GetString("cmbMM5.AccessibleDescription")
        Me.cmbMM5.AccessibleName = resources.GetString("cmbMM5.AccessibleName")
        Me.cmbMM5.Anchor = CType(resources.GetObject("cmbMM5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbMM5.BackgroundImage = CType(resources.GetObject("cmbMM5.BackgroundImage"), System.Drawing.Image)
        Me.cmbMM5.Dock = CType(resources.GetObject("cmbMM5.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbMM5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMM5.Enabled = CType(resources.GetObject("cmbMM5.Enabled"), Boolean)
        Me.cmbMM5.Font = CType(resources.GetObject("cmbMM5.Font"), System.Drawing.Font)
        Me.cmbMM5.ImeMode = CType(resources.GetObject("cmbMM5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbMM5.IntegralHeight = CType(resources.GetObject("cmbMM5.IntegralHeight"), Boolean)
        Me.cmbMM5.ItemHeight = CType(resources.GetObject("cmbMM5.ItemHeight"), Integer)
        Me.cmbMM5.Items.AddRange(New Object() {resources.GetString("cmbMM5.Items"), resources.GetString("cmbMM5.Items1"), resources.GetString("cmbMM5.Items2"), resources.GetString("cmbMM5.Items3"), resources.GetString("cmbMM5.Items4"), resources.GetString("cmbMM5.Items5"), resources.GetString("cmbMM5.Items6"), resources.GetString("cmbMM5.Items7"), resources.GetString("cmbMM5.Items8"), resources.GetString("cmbMM5.Items9"), resources.GetString("cmbMM5.Items10"), resources.GetString("cmbMM5.Items11"), resources.GetString("cmbMM5.Items12"), resources.GetString("cmbMM5.Items13"), resources.GetString("cmbMM5.Items14"), resources.GetString("cmbMM5.Items15"), resources.GetString("cmbMM5.Items16"), resources.GetString("cmbMM5.Items17"), resources.GetString("cmbMM5.Items18"), resources.GetString("cmbMM5.Items19"), resources.GetString("cmbMM5.Items20"), resources.GetString("cmbMM5.Items21"), resources.GetString("cmbMM5.Items22"), resources.GetString("cmbMM5.Items23"), resources.GetString("cmbMM5.Items24"), resources.GetString("cmbMM5.Items25"), resources.GetString("cmbMM5.Items26"), resources.GetString("cmbMM5.Items27"), resources.GetString("cmbMM5.Items28"), resources.GetString("cmbMM5.Items29"), resources.GetString("cmbMM5.Items30"), resources.GetString("cmbMM5.Items31"), resources.GetString("cmbMM5.Items32"), resources.GetString("cmbMM5.Items33"), resources.GetString("cmbMM5.Items34"), resources.GetString("cmbMM5.Items35"), resources.GetString("cmbMM5.Items36"), resources.GetString("cmbMM5.Items37"), resources.GetString("cmbMM5.Items38"), resources.GetString("cmbMM5.Items39"), resources.GetString("cmbMM5.Items40"), resources.GetString("cmbMM5.Items41"), resources.GetString("cmbMM5.Items42"), resources.GetString("cmbMM5.Items43"), resources.GetString("cmbMM5.Items44"), resources.GetString("cmbMM5.Items45"), resources.GetString("cmbMM5.Items46"), resources.GetString("cmbMM5.Items47"), resources.GetString("cmbMM5.Items48"), resources.GetString("cmbMM5.Items49"), resources.GetString("cmbMM5.Items50"), resources.GetString("cmbMM5.Items51"), resources.GetString("cmbMM5.Items52"), resources.GetString("cmbMM5.Items53"), resources.GetString("cmbMM5.Items54"), resources.GetString("cmbMM5.Items55"), resources.GetString("cmbMM5.Items56"), resources.GetString("cmbMM5.Items57"), resources.GetString("cmbMM5.Items58"), resources.GetString("cmbMM5.Items59"), resources.GetString("cmbMM5.Items60")})
        Me.cmbMM5.Location = CType(resources.GetObject("cmbMM5.Location"), System.Drawing.Point)
        Me.cmbMM5.MaxDropDownItems = CType(resources.GetObject("cmbMM5.MaxDropDownItems"), Integer)
        Me.cmbMM5.MaxLength = CType(resources.GetObject("cmbMM5.MaxLength"), Integer)
        Me.cmbMM5.Name = "cmbMM5"
        Me.cmbMM5.RightToLeft = CType(resources.GetObject("cmbMM5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbMM5.Size = CType(resources.GetObject("cmbMM5.Size"), System.Drawing.Size)
        Me.cmbMM5.TabIndex = CType(resources.GetObject("cmbMM5.TabIndex"), Integer)
        Me.cmbMM5.Text = resources.GetString("cmbMM5.Text")
        Me.cmbMM5.Visible = CType(resources.GetObject("cmbMM5.Visible"), Boolean)
        '
        'cmbHH5
        '
        Me.cmbHH5.AccessibleDescription = resources.GetString("cmbHH5.AccessibleDescription")
        Me.cmbHH5.AccessibleName = resources.GetString("cmbHH5.AccessibleName")
        Me.cmbHH5.Anchor = CType(resources.GetObject("cmbHH5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbHH5.BackgroundImage = CType(resources.GetObject("cmbHH5.BackgroundImage"), System.Drawing.Image)
        Me.cmbHH5.Dock = CType(resources.GetObject("cmbHH5.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbHH5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHH5.Enabled = CType(resources.GetObject("cmbHH5.Enabled"), Boolean)
        Me.cmbHH5.Font = CType(resources.GetObject("cmbHH5.Font"), System.Drawing.Font)
        Me.cmbHH5.ImeMode = CType(resources.GetObject("cmbHH5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbHH5.IntegralHeight = CType(resources.GetObject("cmbHH5.IntegralHeight"), Boolean)
        Me.cmbHH5.ItemHeight = CType(resources.GetObject("cmbHH5.ItemHeight"), Integer)
        Me.cmbHH5.Items.AddRange(New Object() {resources.GetString("cmbHH5.Items"), resources.GetString("cmbHH5.Items1"), resources.GetString("cmbHH5.Items2"), resources.GetString("cmbHH5.Items3"), resources.GetString("cmbHH5.Items4"), resources.GetString("cmbHH5.Items5"), resources.GetString("cmbHH5.Items6"), resources.GetString("cmbHH5.Items7"), resources.GetString("cmbHH5.Items8"), resources.GetString("cmbHH5.Items9"), resources.GetString("cmbHH5.Items10"), resources.GetString("cmbHH5.Items11"), resources.GetString("cmbHH5.Items12"), resources.GetString("cmbHH5.Items13"), resources.GetString("cmbHH5.Items14"), resources.GetString("cmbHH5.Items15"), resources.GetString("cmbHH5.Items16"), resources.GetString("cmbHH5.Items17"), resources.GetString("cmbHH5.Items18"), resources.GetString("cmbHH5.Items19"), resources.GetString("cmbHH5.Items20"), resources.GetString("cmbHH5.Items21"), resources.GetString("cmbHH5.Items22"), resources.GetString("cmbHH5.Items23"), resources.GetString("cmbHH5.Items24")})
        Me.cmbHH5.Location = CType(resources.GetObject("cmbHH5.Location"), System.Drawing.Point)
        Me.cmbHH5.MaxDropDownItems = CType(resources.GetObject("cmbHH5.MaxDropDownItems"), Integer)
        Me.cmbHH5.MaxLength = CType(resources.GetObject("cmbHH5.MaxLength"), Integer)
        Me.cmbHH5.Name = "cmbHH5"
        Me.cmbHH5.RightToLeft = CType(resources.GetObject("cmbHH5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbHH5.Size = CType(resources.GetObject("cmbHH5.Size"), System.Drawing.Size)
        Me.cmbHH5.TabIndex = CType(resources.GetObject("cmbHH5.TabIndex"), Integer)
        Me.cmbHH5.Text = resources.GetString("cmbHH5.Text")
        Me.cmbHH5.Visible = CType(resources.GetObject("cmbHH5.Visible"), Boolean)
        '
        'cmbMM4
        '
        Me.cmbMM4.AccessibleDescription = resources.GetString("cmbMM4.AccessibleDescription")
        Me.cmbMM4.AccessibleName = resources.GetString("cmbMM4.AccessibleName")
        Me.cmbMM4.Anchor = CType(resources.GetObject("cmbMM4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbMM4.BackgroundImage = CType(resources.GetObject("cmbMM4.BackgroundImage"), System.Drawing.Image)
        Me.cmbMM4.Dock = CType(resources.GetObject("cmbMM4.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbMM4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMM4.Enabled = CType(resources.GetObject("cmbMM4.Enabled"), Boolean)
        Me.cmbMM4.Font = CType(resources.GetObject("cmbMM4.Font"), System.Drawing.Font)
        Me.cmbMM4.ImeMode = CType(resources.GetObject("cmbMM4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbMM4.IntegralHeight = CType(resources.GetObject("cmbMM4.IntegralHeight"), Boolean)
        Me.cmbMM4.ItemHeight = CType(resources.GetObject("cmbMM4.ItemHeight"), Integer)
        Me.cmbMM4.Items.AddRange(New Object() {resources.GetString("cmbMM4.Items"), resources.GetString("cmbMM4.Items1"), resources.GetString("cmbMM4.Items2"), resources.GetString("cmbMM4.Items3"), resources.GetString("cmbMM4.Items4"), resources.GetString("cmbMM4.Items5"), resources.GetString("cmbMM4.Items6"), resources.GetString("cmbMM4.Items7"), resources.GetString("cmbMM4.Items8"), resources.GetString("cmbMM4.Items9"), resources.GetString("cmbMM4.Items10"), resources.GetString("cmbMM4.Items11"), resources.GetString("cmbMM4.Items12"), resources.GetString("cmbMM4.Items13"), resources.GetString("cmbMM4.Items14"), resources.GetString("cmbMM4.Items15"), resources.GetString("cmbMM4.Items16"), resources.GetString("cmbMM4.Items17"), resources.GetString("cmbMM4.Items18"), resources.GetString("cmbMM4.Items19"), resources.GetString("cmbMM4.Items20"), resources.GetString("cmbMM4.Items21"), resources.GetString("cmbMM4.Items22"), resources.GetString("cmbMM4.Items23"), resources.GetString("cmbMM4.Items24"), resources.GetString("cmbMM4.Items25"), resources.GetString("cmbMM4.Items26"), resources.GetString("cmbMM4.Items27"), resources.GetString("cmbMM4.Items28"), resources.GetString("cmbMM4.Items29"), resources.GetString("cmbMM4.Items30"), resources.GetString("cmbMM4.Items31"), resources.GetString("cmbMM4.Items32"), resources.GetString("cmbMM4.Items33"), resources.GetString("cmbMM4.Items34"), resources.GetString("cmbMM4.Items35"), resources.GetString("cmbMM4.Items36"), resources.GetString("cmbMM4.Items37"), resources.GetString("cmbMM4.Items38"), resources.GetString("cmbMM4.Items39"), resources.GetString("cmbMM4.Items40"), resources.GetString("cmbMM4.Items41"), resources.GetString("cmbMM4.Items42"), resources.GetString("cmbMM4.Items43"), resources.GetString("cmbMM4.Items44"), resources.GetString("cmbMM4.Items45"), resources.GetString("cmbMM4.Items46"), resources.GetString("cmbMM4.Items47"), resources.GetString("cmbMM4.Items48"), resources.GetString("cmbMM4.Items49"), resources.GetString("cmbMM4.Items50"), resources.GetString("cmbMM4.Items51"), resources.GetString("cmbMM4.Items52"), resources.GetString("cmbMM4.Items53"), resources.GetString("cmbMM4.Items54"), resources.GetString("cmbMM4.Items55"), resources.GetString("cmbMM4.Items56"), resources.GetString("cmbMM4.Items57"), resources.GetString("cmbMM4.Items58"), resources.GetString("cmbMM4.Items59"), resources.GetString("cmbMM4.Items60")})
        Me.cmbMM4.Location = CType(resources.GetObject("cmbMM4.Location"), System.Drawing.Point)
        Me.cmbMM4.MaxDropDownItems = CType(resources.GetObject("cmbMM4.MaxDropDownItems"), Integer)
        Me.cmbMM4.MaxLength = CType(resources.GetObject("cmbMM4.MaxLength"), Integer)
        Me.cmbMM4.Name = "cmbMM4"
        Me.cmbMM4.RightToLeft = CType(resources.GetObject("cmbMM4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbMM4.Size = CType(resources.GetObject("cmbMM4.Size"), System.Drawing.Size)
        Me.cmbMM4.TabIndex = CType(resources.GetObject("cmbMM4.TabIndex"), Integer)
        Me.cmbMM4.Text = resources.GetString("cmbMM4.Text")
        Me.cmbMM4.Visible = CType(resources.GetObject("cmbMM4.Visible"), Boolean)
        '
        'cmbHH4
        '
        Me.cmbHH4.AccessibleDescription = resources.GetString("cmbHH4.AccessibleDescription")
        Me.cmbHH4.AccessibleName = resources.GetString("cmbHH4.AccessibleName")
        Me.cmbHH4.Anchor = CType(resources.GetObject("cmbHH4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbHH4.BackgroundImage = CType(resources.GetObject("cmbHH4.BackgroundImage"), System.Drawing.Image)
        Me.cmbHH4.Dock = CType(resources.GetObject("cmbHH4.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbHH4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHH4.Enabled = CType(resources.GetObject("cmbHH4.Enabled"), Boolean)
        Me.cmbHH4.Font = CType(resources.GetObject("cmbHH4.Font"), System.Drawing.Font)
        Me.cmbHH4.ImeMode = CType(resources.GetObject("cmbHH4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbHH4.IntegralHeight = CType(resources.GetObject("cmbHH4.IntegralHeight"), Boolean)
        Me.cmbHH4.ItemHeight = CType(resources.GetObject("cmbHH4.ItemHeight"), Integer)
        Me.cmbHH4.Items.AddRange(New Object() {resources.GetString("cmbHH4.Items"), resources.GetString("cmbHH4.Items1"), resources.GetString("cmbHH4.Items2"), resources.GetString("cmbHH4.Items3"), resources.GetString("cmbHH4.Items4"), resources.GetString("cmbHH4.Items5"), resources.GetString("cmbHH4.Items6"), resources.GetString("cmbHH4.Items7"), resources.GetString("cmbHH4.Items8"), resources.GetString("cmbHH4.Items9"), resources.GetString("cmbHH4.Items10"), resources.GetString("cmbHH4.Items11"), resources.GetString("cmbHH4.Items12"), resources.GetString("cmbHH4.Items13"), resources.GetString("cmbHH4.Items14"), resources.GetString("cmbHH4.Items15"), resources.GetString("cmbHH4.Items16"), resources.GetString("cmbHH4.Items17"), resources.GetString("cmbHH4.Items18"), resources.GetString("cmbHH4.Items19"), resources.GetString("cmbHH4.Items20"), resources.GetString("cmbHH4.Items21"), resources.GetString("cmbHH4.Items22"), resources.GetString("cmbHH4.Items23"), resources.GetString("cmbHH4.Items24")})
        Me.cmbHH4.Location = CType(resources.GetObject("cmbHH4.Location"), System.Drawing.Point)
        Me.cmbHH4.MaxDropDownItems = CType(resources.GetObject("cmbHH4.MaxDropDownItems"), Integer)
        Me.cmbHH4.MaxLength = CType(resources.GetObject("cmbHH4.MaxLength"), Integer)
        Me.cmbHH4.Name = "cmbHH4"
        Me.cmbHH4.RightToLeft = CType(resources.GetObject("cmbHH4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbHH4.Size = CType(resources.GetObject("cmbHH4.Size"), System.Drawing.Size)
        Me.cmbHH4.TabIndex = CType(resources.GetObject("cmbHH4.TabIndex"), Integer)
        Me.cmbHH4.Text = resources.GetString("cmbHH4.Text")
        Me.cmbHH4.Visible = CType(resources.GetObject("cmbHH4.Visible"), Boolean)
        '
        'cmbMM3
        '
        Me.cmbMM3.AccessibleDescription = resources.GetString("cmbMM3.AccessibleDescription")
        Me.cmbMM3.AccessibleName = resources.GetString("cmbMM3.AccessibleName")
        Me.cmbMM3.Anchor = CType(resources.GetObject("cmbMM3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbMM3.BackgroundImage = CType(resources.GetObject("cmbMM3.BackgroundImage"), System.Drawing.Image)
        Me.cmbMM3.Dock = CType(resources.GetObject("cmbMM3.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbMM3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMM3.Enabled = CType(resources.GetObject("cmbMM3.Enabled"), Boolean)
        Me.cmbMM3.Font = CType(resources.GetObject("cmbMM3.Font"), System.Drawing.Font)
        Me.cmbMM3.ImeMode = CType(resources.GetObject("cmbMM3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbMM3.IntegralHeight = CType(resources.GetObject("cmbMM3.IntegralHeight"), Boolean)
        Me.cmbMM3.ItemHeight = CType(resources.GetObject("cmbMM3.ItemHeight"), Integer)
        Me.cmbMM3.Items.AddRange(New Object() {resources.GetString("cmbMM3.Items"), resources.GetString("cmbMM3.Items1"), resources.GetString("cmbMM3.Items2"), resources.GetString("cmbMM3.Items3"), resources.GetString("cmbMM3.Items4"), resources.GetString("cmbMM3.Items5"), resources.GetString("cmbMM3.Items6"), resources.GetString("cmbMM3.Items7"), resources.GetString("cmbMM3.Items8"), resources.GetString("cmbMM3.Items9"), resources.GetString("cmbMM3.Items10"), resources.GetString("cmbMM3.Items11"), resources.GetString("cmbMM3.Items12"), resources.GetString("cmbMM3.Items13"), resources.GetString("cmbMM3.Items14"), resources.GetString("cmbMM3.Items15"), resources.GetString("cmbMM3.Items16"), resources.GetString("cmbMM3.Items17"), resources.GetString("cmbMM3.Items18"), resources.GetString("cmbMM3.Items19"), resources.GetString("cmbMM3.Items20"), resources.GetString("cmbMM3.Items21"), resources.GetString("cmbMM3.Items22"), resources.GetString("cmbMM3.Items23"), resources.GetString("cmbMM3.Items24"), resources.GetString("cmbMM3.Items25"), resources.GetString("cmbMM3.Items26"), resources.GetString("cmbMM3.Items27"), resources.GetString("cmbMM3.Items28"), resources.GetString("cmbMM3.Items29"), resources.GetString("cmbMM3.Items30"), resources.GetString("cmbMM3.Items31"), resources.GetString("cmbMM3.Items32"), resources.GetString("cmbMM3.Items33"), resources.GetString("cmbMM3.Items34"), resources.GetString("cmbMM3.Items35"), resources.GetString("cmbMM3.Items36"), resources.GetString("cmbMM3.Items37"), resources.GetString("cmbMM3.Items38"), resources.GetString("cmbMM3.Items39"), resources.GetString("cmbMM3.Items40"), resources.GetString("cmbMM3.Items41"), resources.GetString("cmbMM3.Items42"), resources.GetString("cmbMM3.Items43"), resources.GetString("cmbMM3.Items44"), resources.GetString("cmbMM3.Items45"), resources.GetString("cmbMM3.Items46"), resources.GetString("cmbMM3.Items47"), resources.GetString("cmbMM3.Items48"), resources.GetString("cmbMM3.Items49"), resources.GetString("cmbMM3.Items50"), resources.GetString("cmbMM3.Items51"), resources.GetString("cmbMM3.Items52"), resources.GetString("cmbMM3.Items53"), resources.GetString("cmbMM3.Items54"), resources.GetString("cmbMM3.Items55"), resources.GetString("cmbMM3.Items56"), resources.GetString("cmbMM3.Items57"), resources.GetString("cmbMM3.Items58"), resources.GetString("cmbMM3.Items59"), resources.GetString("cmbMM3.Items60")})
        Me.cmbMM3.Location = CType(resources.GetObject("cmbMM3.Location"), System.Drawing.Point)
        Me.cmbMM3.MaxDropDownItems = CType(resources.GetObject("cmbMM3.MaxDropDownItems"), Integer)
        Me.cmbMM3.MaxLength = CType(resources.GetObject("cmbMM3.MaxLength"), Integer)
        Me.cmbMM3.Name = "cmbMM3"
        Me.cmbMM3.RightToLeft = CType(resources.GetObject("cmbMM3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbMM3.Size = CType(resources.GetObject("cmbMM3.Size"), System.Drawing.Size)
        Me.cmbMM3.TabIndex = CType(resources.GetObject("cmbMM3.TabIndex"), Integer)
        Me.cmbMM3.Text = resources.GetString("cmbMM3.Text")
        Me.cmbMM3.Visible = CType(resources.GetObject("cmbMM3.Visible"), Boolean)
        '
        'cmbHH3
        '
        Me.cmbHH3.AccessibleDescription = resources.GetString("cmbHH3.AccessibleDescription")
        Me.cmbHH3.AccessibleName = resources.GetString("cmbHH3.AccessibleName")
        Me.cmbHH3.Anchor = CType(resources.GetObject("cmbHH3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbHH3.BackgroundImage = CType(resources.GetObject("cmbHH3.BackgroundImage"), System.Drawing.Image)
        Me.cmbHH3.Dock = CType(resources.GetObject("cmbHH3.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbHH3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHH3.Enabled = CType(resources.GetObject("cmbHH3.Enabled"), Boolean)
        Me.cmbHH3.Font = CType(resources.GetObject("cmbHH3.Font"), System.Drawing.Font)
        Me.cmbHH3.ImeMode = CType(resources.GetObject("cmbHH3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbHH3.IntegralHeight = CType(resources.GetObject("cmbHH3.IntegralHeight"), Boolean)
        Me.cmbHH3.ItemHeight = CType(resources.GetObject("cmbHH3.ItemHeight"), Integer)
        Me.cmbHH3.Items.AddRange(New Object() {resources.GetString("cmbHH3.Items"), resources.GetString("cmbHH3.Items1"), resources.GetString("cmbHH3.Items2"), resources.GetString("cmbHH3.Items3"), resources.GetString("cmbHH3.Items4"), resources.GetString("cmbHH3.Items5"), resources.GetString("cmbHH3.Items6"), resources.GetString("cmbHH3.Items7"), resources.GetString("cmbHH3.Items8"), resources.GetString("cmbHH3.Items9"), resources.GetString("cmbHH3.Items10"), resources.GetString("cmbHH3.Items11"), resources.GetString("cmbHH3.Items12"), resources.GetString("cmbHH3.Items13"), resources.GetString("cmbHH3.Items14"), resources.GetString("cmbHH3.Items15"), resources.GetString("cmbHH3.Items16"), resources.GetString("cmbHH3.Items17"), resources.GetString("cmbHH3.Items18"), resources.GetString("cmbHH3.Items19"), resources.GetString("cmbHH3.Items20"), resources.GetString("cmbHH3.Items21"), resources.GetString("cmbHH3.Items22"), resources.GetString("cmbHH3.Items23"), resources.GetString("cmbHH3.Items24")})
        Me.cmbHH3.Location = CType(resources.GetObject("cmbHH3.Location"), System.Drawing.Point)
        Me.cmbHH3.MaxDropDownItems = CType(resources.GetObject("cmbHH3.MaxDropDownItems"), Integer)
        Me.cmbHH3.MaxLength = CType(resources.GetObject("cmbHH3.MaxLength"), Integer)
        Me.cmbHH3.Name = "cmbHH3"
        Me.cmbHH3.RightToLeft = CType(resources.GetObject("cmbHH3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbHH3.Size = CType(resources.GetObject("cmbHH3.Size"), System.Drawing.Size)
        Me.cmbHH3.TabIndex = CType(resources.GetObject("cmbHH3.TabIndex"), Integer)
        Me.cmbHH3.Text = resources.GetString("cmbHH3.Text")
        Me.cmbHH3.Visible = CType(resources.GetObject("cmbHH3.Visible"), Boolean)
        '
        'cmbMM2
        '
        Me.cmbMM2.AccessibleDescription = resources.GetString("cmbMM2.AccessibleDescription")
        Me.cmbMM2.AccessibleName = resources.GetString("cmbMM2.AccessibleName")
        Me.cmbMM2.Anchor = CType(resources.GetObject("cmbMM2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbMM2.BackgroundImage = CType(resources.GetObject("cmbMM2.BackgroundImage"), System.Drawing.Image)
        Me.cmbMM2.Dock = CType(resources.GetObject("cmbMM2.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbMM2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMM2.Enabled = CType(resources.GetObject("cmbMM2.Enabled"), Boolean)
        Me.cmbMM2.Font = CType(resources.GetObject("cmbMM2.Font"), System.Drawing.Font)
        Me.cmbMM2.ImeMode = CType(resources.GetObject("cmbMM2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbMM2.IntegralHeight = CType(resources.GetObject("cmbMM2.IntegralHeight"), Boolean)
        Me.cmbMM2.ItemHeight = CType(resources.GetObject("cmbMM2.ItemHeight"), Integer)
        Me.cmbMM2.Items.AddRange(New Object() {resources.GetString("cmbMM2.Items"), resources.GetString("cmbMM2.Items1"), resources.GetString("cmbMM2.Items2"), resources.GetString("cmbMM2.Items3"), resources.GetString("cmbMM2.Items4"), resources.GetString("cmbMM2.Items5"), resources.GetString("cmbMM2.Items6"), resources.GetString("cmbMM2.Items7"), resources.GetString("cmbMM2.Items8"), resources.GetString("cmbMM2.Items9"), resources.GetString("cmbMM2.Items10"), resources.GetString("cmbMM2.Items11"), resources.GetString("cmbMM2.Items12"), resources.GetString("cmbMM2.Items13"), resources.GetString("cmbMM2.Items14"), resources.GetString("cmbMM2.Items15"), resources.GetString("cmbMM2.Items16"), resources.GetString("cmbMM2.Items17"), resources.GetString("cmbMM2.Items18"), resources.GetString("cmbMM2.Items19"), resources.GetString("cmbMM2.Items20"), resources.GetString("cmbMM2.Items21"), resources.GetString("cmbMM2.Items22"), resources.GetString("cmbMM2.Items23"), resources.GetString("cmbMM2.Items24"), resources.GetString("cmbMM2.Items25"), resources.GetString("cmbMM2.Items26"), resources.GetString("cmbMM2.Items27"), resources.GetString("cmbMM2.Items28"), resources.GetString("cmbMM2.Items29"), resources.GetString("cmbMM2.Items30"), resources.GetString("cmbMM2.Items31"), resources.GetString("cmbMM2.Items32"), resources.GetString("cmbMM2.Items33"), resources.GetString("cmbMM2.Items34"), resources.GetString("cmbMM2.Items35"), resources.GetString("cmbMM2.Items36"), resources.GetString("cmbMM2.Items37"), resources.GetString("cmbMM2.Items38"), resources.GetString("cmbMM2.Items39"), resources.GetString("cmbMM2.Items40"), resources.GetString("cmbMM2.Items41"), resources.GetString("cmbMM2.Items42"), resources.GetString("cmbMM2.Items43"), resources.GetString("cmbMM2.Items44"), resources.GetString("cmbMM2.Items45"), resources.GetString("cmbMM2.Items46"), resources.GetString("cmbMM2.Items47"), resources.GetString("cmbMM2.Items48"), resources.GetString("cmbMM2.Items49"), resources.GetString("cmbMM2.Items50"), resources.GetString("cmbMM2.Items51"), resources.GetString("cmbMM2.Items52"), resources.GetString("cmbMM2.Items53"), resources.GetString("cmbMM2.Items54"), resources.GetString("cmbMM2.Items55"), resources.GetString("cmbMM2.Items56"), resources.GetString("cmbMM2.Items57"), resources.GetString("cmbMM2.Items58"), resources.GetString("cmbMM2.Items59"), resources.GetString("cmbMM2.Items60")})
        Me.cmbMM2.Location = CType(resources.GetObject("cmbMM2.Location"), System.Drawing.Point)
        Me.cmbMM2.MaxDropDownItems = CType(resources.GetObject("cmbMM2.MaxDropDownItems"), Integer)
        Me.cmbMM2.MaxLength = CType(resources.GetObject("cmbMM2.MaxLength"), Integer)
        Me.cmbMM2.Name = "cmbMM2"
        Me.cmbMM2.RightToLeft = CType(resources.GetObject("cmbMM2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbMM2.Size = CType(resources.GetObject("cmbMM2.Size"), System.Drawing.Size)
        Me.cmbMM2.TabIndex = CType(resources.GetObject("cmbMM2.TabIndex"), Integer)
        Me.cmbMM2.Text = resources.GetString("cmbMM2.Text")
        Me.cmbMM2.Visible = CType(resources.GetObject("cmbMM2.Visible"), Boolean)
        '
        'cmbHH2
        '
        Me.cmbHH2.AccessibleDescription = resources.GetString("cmbHH2.AccessibleDescription")
        Me.cmbHH2.AccessibleName = resources.GetString("cmbHH2.AccessibleName")
        Me.cmbHH2.Anchor = CType(resources.GetObject("cmbHH2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbHH2.BackgroundImage = CType(resources.GetObject("cmbHH2.BackgroundImage"), System.Drawing.Image)
        Me.cmbHH2.Dock = CType(resources.GetObject("cmbHH2.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbHH2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHH2.Enabled = CType(resources.GetObject("cmbHH2.Enabled"), Boolean)
        Me.cmbHH2.Font = CType(resources.GetObject("cmbHH2.Font"), System.Drawing.Font)
        Me.cmbHH2.ImeMode = CType(resources.GetObject("cmbHH2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbHH2.IntegralHeight = CType(resources.GetObject("cmbHH2.IntegralHeight"), Boolean)
        Me.cmbHH2.ItemHeight = CType(resources.GetObject("cmbHH2.ItemHeight"), Integer)
        Me.cmbHH2.Items.AddRange(New Object() {resources.GetString("cmbHH2.Items"), resources.GetString("cmbHH2.Items1"), resources.GetString("cmbHH2.Items2"), resources.GetString("cmbHH2.Items3"), resources.GetString("cmbHH2.Items4"), resources.GetString("cmbHH2.Items5"), resources.GetString("cmbHH2.Items6"), resources.GetString("cmbHH2.Items7"), resources.GetString("cmbHH2.Items8"), resources.GetString("cmbHH2.Items9"), resources.GetString("cmbHH2.Items10"), resources.GetString("cmbHH2.Items11"), resources.GetString("cmbHH2.Items12"), resources.GetString("cmbHH2.Items13"), resources.GetString("cmbHH2.Items14"), resources.GetString("cmbHH2.Items15"), resources.GetString("cmbHH2.Items16"), resources.GetString("cmbHH2.Items17"), resources.GetString("cmbHH2.Items18"), resources.GetString("cmbHH2.Items19"), resources.GetString("cmbHH2.Items20"), resources.GetString("cmbHH2.Items21"), resources.GetString("cmbHH2.Items22"), resources.GetString("cmbHH2.Items23"), resources.GetString("cmbHH2.Items24")})
        Me.cmbHH2.Location = CType(resources.GetObject("cmbHH2.Location"), System.Drawing.Point)
        Me.cmbHH2.MaxDropDownItems = CType(resources.GetObject("cmbHH2.MaxDropDownItems"), Integer)
        Me.cmbHH2.MaxLength = CType(resources.GetObject("cmbHH2.MaxLength"), Integer)
        Me.cmbHH2.Name = "cmbHH2"
        Me.cmbHH2.RightToLeft = CType(resources.GetObject("cmbHH2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbHH2.Size = CType(resources.GetObject("cmbHH2.Size"), System.Drawing.Size)
        Me.cmbHH2.TabIndex = CType(resources.GetObject("cmbHH2.TabIndex"), Integer)
        Me.cmbHH2.Text = resources.GetString("cmbHH2.Text")
        Me.cmbHH2.Visible = CType(resources.GetObject("cmbHH2.Visible"), Boolean)
        '
        'cmbMM1
        '
        Me.cmbMM1.AccessibleDescription = resources.GetString("cmbMM1.AccessibleDescription")
        Me.cmbMM1.AccessibleName = resources.GetString("cmbMM1.AccessibleName")
        Me.cmbMM1.Anchor = CType(resources.GetObject("cmbMM1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbMM1.BackgroundImage = CType(resources.GetObject("cmbMM1.BackgroundImage"), System.Drawing.Image)
        Me.cmbMM1.Dock = CType(resources.GetObject("cmbMM1.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbMM1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMM1.Enabled = CType(resources.GetObject("cmbMM1.Enabled"), Boolean)
        Me.cmbMM1.Font = CType(resources.GetObject("cmbMM1.Font"), System.Drawing.Font)
        Me.cmbMM1.ImeMode = CType(resources.GetObject("cmbMM1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbMM1.IntegralHeight = CType(resources.GetObject("cmbMM1.IntegralHeight"), Boolean)
        Me.cmbMM1.ItemHeight = CType(resources.GetObject("cmbMM1.ItemHeight"), Integer)
        Me.cmbMM1.Items.AddRange(New Object() {resources.GetString("cmbMM1.Items"), resources.GetString("cmbMM1.Items1"), resources.GetString("cmbMM1.Items2"), resources.GetString("cmbMM1.Items3"), resources.GetString("cmbMM1.Items4"), resources.GetString("cmbMM1.Items5"), resources.GetString("cmbMM1.Items6"), resources.GetString("cmbMM1.Items7"), resources.GetString("cmbMM1.Items8"), resources.GetString("cmbMM1.Items9"), resources.GetString("cmbMM1.Items10"), resources.GetString("cmbMM1.Items11"), resources.GetString("cmbMM1.Items12"), resources.GetString("cmbMM1.Items13"), resources.GetString("cmbMM1.Items14"), resources.GetString("cmbMM1.Items15"), resources.GetString("cmbMM1.Items16"), resources.GetString("cmbMM1.Items17"), resources.GetString("cmbMM1.Items18"), resources.GetString("cmbMM1.Items19"), resources.GetString("cmbMM1.Items20"), resources.GetString("cmbMM1.Items21"), resources.GetString("cmbMM1.Items22"), resources.GetString("cmbMM1.Items23"), resources.GetString("cmbMM1.Items24"), resources.GetString("cmbMM1.Items25"), resources.GetString("cmbMM1.Items26"), resources.GetString("cmbMM1.Items27"), resources.GetString("cmbMM1.Items28"), resources.GetString("cmbMM1.Items29"), resources.GetString("cmbMM1.Items30"), resources.GetString("cmbMM1.Items31"), resources.GetString("cmbMM1.Items32"), resources.GetString("cmbMM1.Items33"), resources.GetString("cmbMM1.Items34"), resources.GetString("cmbMM1.Items35"), resources.GetString("cmbMM1.Items36"), resources.GetString("cmbMM1.Items37"), resources.GetString("cmbMM1.Items38"), resources.GetString("cmbMM1.Items39"), resources.GetString("cmbMM1.Items40"), resources.GetString("cmbMM1.Items41"), resources.GetString("cmbMM1.Items42"), resources.GetString("cmbMM1.Items43"), resources.GetString("cmbMM1.Items44"), resources.GetString("cmbMM1.Items45"), resources.GetString("cmbMM1.Items46"), resources.GetString("cmbMM1.Items47"), resources.GetString("cmbMM1.Items48"), resources.GetString("cmbMM1.Items49"), resources.GetString("cmbMM1.Items50"), resources.GetString("cmbMM1.Items51"), resources.GetString("cmbMM1.Items52"), resources.GetString("cmbMM1.Items53"), resources.GetString("cmbMM1.Items54"), resources.GetString("cmbMM1.Items55"), resources.GetString("cmbMM1.Items56"), resources.GetString("cmbMM1.Items57"), resources.GetString("cmbMM1.Items58"), resources.GetString("cmbMM1.Items59"), resources.GetString("cmbMM1.Items60")})
        Me.cmbMM1.Location = CType(resources.GetObject("cmbMM1.Location"), System.Drawing.Point)
        Me.cmbMM1.MaxDropDownItems = CType(resources.GetObject("cmbMM1.MaxDropDownItems"), Integer)
        Me.cmbMM1.MaxLength = CType(resources.GetObject("cmbMM1.MaxLength"), Integer)
        Me.cmbMM1.Name = "cmbMM1"
        Me.cmbMM1.RightToLeft = CType(resources.GetObject("cmbMM1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbMM1.Size = CType(resources.GetObject("cmbMM1.Size"), System.Drawing.Size)
        Me.cmbMM1.TabIndex = CType(resources.GetObject("cmbMM1.TabIndex"), Integer)
        Me.cmbMM1.Text = resources.GetString("cmbMM1.Text")
        Me.cmbMM1.Visible = CType(resources.GetObject("cmbMM1.Visible"), Boolean)
        '
        'cmbHH1
        '
        Me.cmbHH1.AccessibleDescription = resources.GetString("cmbHH1.AccessibleDescription")
        Me.cmbHH1.AccessibleName = resources.GetString("cmbHH1.AccessibleName")
        Me.cmbHH1.Anchor = CType(resources.GetObject("cmbHH1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbHH1.BackgroundImage = CType(resources.GetObject("cmbHH1.BackgroundImage"), System.Drawing.Image)
        Me.cmbHH1.Dock = CType(resources.GetObject("cmbHH1.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbHH1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHH1.Enabled = CType(resources.GetObject("cmbHH1.Enabled"), Boolean)
        Me.cmbHH1.Font = CType(resources.GetObject("cmbHH1.Font"), System.Drawing.Font)
        Me.cmbHH1.ImeMode = CType(resources.GetObject("cmbHH1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbHH1.IntegralHeight = CType(resources.GetObject("cmbHH1.IntegralHeight"), Boolean)
        Me.cmbHH1.ItemHeight = CType(resources.GetObject("cmbHH1.ItemHeight"), Integer)
        Me.cmbHH1.Items.AddRange(New Object() {resources.GetString("cmbHH1.Items"), resources.GetString("cmbHH1.Items1"), resources.GetString("cmbHH1.Items2"), resources.GetString("cmbHH1.Items3"), resources.GetString("cmbHH1.Items4"), resources.GetString("cmbHH1.Items5"), resources.GetString("cmbHH1.Items6"), resources.GetString("cmbHH1.Items7"), resources.GetString("cmbHH1.Items8"), resources.GetString("cmbHH1.Items9"), resources.GetString("cmbHH1.Items10"), resources.GetString("cmbHH1.Items11"), resources.GetString("cmbHH1.Items12"), resources.GetString("cmbHH1.Items13"), resources.GetString("cmbHH1.Items14"), resources.GetString("cmbHH1.Items15"), resources.GetString("cmbHH1.Items16"), resources.GetString("cmbHH1.Items17"), resources.GetString("cmbHH1.Items18"), resources.GetString("cmbHH1.Items19"), resources.GetString("cmbHH1.Items20"), resources.GetString("cmbHH1.Items21"), resources.GetString("cmbHH1.Items22"), resources.GetString("cmbHH1.Items23"), resources.GetString("cmbHH1.Items24")})
        Me.cmbHH1.Location = CType(resources.GetObject("cmbHH1.Location"), System.Drawing.Point)
        Me.cmbHH1.MaxDropDownItems = CType(resources.GetObject("cmbHH1.MaxDropDownItems"), Integer)
        Me.cmbHH1.MaxLength = CType(resources.GetObject("cmbHH1.MaxLength"), Integer)
        Me.cmbHH1.Name = "cmbHH1"
        Me.cmbHH1.RightToLeft = CType(resources.GetObject("cmbHH1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbHH1.Size = CType(resources.GetObject("cmbHH1.Size"), System.Drawing.Size)
        Me.cmbHH1.TabIndex = CType(resources.GetObject("cmbHH1.TabIndex"), Integer)
        Me.cmbHH1.Text = resources.GetString("cmbHH1.Text")
        Me.cmbHH1.Visible = CType(resources.GetObject("cmbHH1.Visible"), Boolean)
        '
        'cmbInterval6
        '
        Me.cmbInterval6.AccessibleDescription = resources.GetString("cmbInterval6.AccessibleDescription")
        Me.cmbInterval6.AccessibleName = resources.GetString("cmbInterval6.AccessibleName")
        Me.cmbInterval6.Anchor = CType(resources.GetObject("cmbInterval6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbInterval6.BackgroundImage = CType(resources.GetObject("cmbInterval6.BackgroundImage"), System.Drawing.Image)
        Me.cmbInterval6.Dock = CType(resources.GetObject("cmbInterval6.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbInterval6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInterval6.Enabled = CType(resources.GetObject("cmbInterval6.Enabled"), Boolean)
        Me.cmbInterval6.Font = CType(resources.GetObject("cmbInterval6.Font"), System.Drawing.Font)
        Me.cmbInterval6.ImeMode = CType(resources.GetObject("cmbInterval6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbInterval6.IntegralHeight = CType(resources.GetObject("cmbInterval6.IntegralHeight"), Boolean)
        Me.cmbInterval6.ItemHeight = CType(resources.GetObject("cmbInterval6.ItemHeight"), Integer)
        Me.cmbInterval6.Items.AddRange(New Object() {resources.GetString("cmbInterval6.Items"), resources.GetString("cmbInterval6.Items1"), resources.GetString("cmbInterval6.Items2"), resources.GetString("cmbInterval6.Items3"), resources.GetString("cmbInterval6.Items4"), resources.GetString("cmbInterval6.Items5"), resources.GetString("cmbInterval6.Items6")})
        Me.cmbInterval6.Location = CType(resources.GetObject("cmbInterval6.Location"), System.Drawing.Point)
        Me.cmbInterval6.MaxDropDownItems = CType(resources.GetObject("cmbInterval6.MaxDropDownItems"), Integer)
        Me.cmbInterval6.MaxLength = CType(resources.GetObject("cmbInterval6.MaxLength"), Integer)
        Me.cmbInterval6.Name = "cmbInterval6"
        Me.cmbInterval6.RightToLeft = CType(resources.GetObject("cmbInterval6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbInterval6.Size = CType(resources.GetObject("cmbInterval6.Size"), System.Drawing.Size)
        Me.cmbInterval6.TabIndex = CType(resources.GetObject("cmbInterval6.TabIndex"), Integer)
        Me.cmbInterval6.Text = resources.GetString("cmbInterval6.Text")
        Me.cmbInterval6.Visible = CType(resources.GetObject("cmbInterval6.Visible"), Boolean)
        '
        'cmbInterval5
        '
        Me.cmbInterval5.AccessibleDescription = resources.GetString("cmbInterval5.AccessibleDescription")
        Me.cmbInterval5.AccessibleName = resources.GetString("cmbInterval5.AccessibleName")
        Me.cmbInterval5.Anchor = CType(resources.GetObject("cmbInterval5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbInterval5.BackgroundImage = CType(resources.GetObject("cmbInterval5.BackgroundImage"), System.Drawing.Image)
        Me.cmbInterval5.Dock = CType(resources.GetObject("cmbInterval5.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbInterval5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInterval5.Enabled = CType(resources.GetObject("cmbInterval5.Enabled"), Boolean)
        Me.cmbInterval5.Font = CType(resources.GetObject("cmbInterval5.Font"), System.Drawing.Font)
        Me.cmbInterval5.ImeMode = CType(resources.GetObject("cmbInterval5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbInterval5.IntegralHeight = CType(resources.GetObject("cmbInterval5.IntegralHeight"), Boolean)
        Me.cmbInterval5.ItemHeight = CType(resources.GetObject("cmbInterval5.ItemHeight"), Integer)
        Me.cmbInterval5.Items.AddRange(New Object() {resources.GetString("cmbInterval5.Items"), resources.GetString("cmbInterval5.Items1"), resources.GetString("cmbInterval5.Items2"), resources.GetString("cmbInterval5.Items3"), resources.GetString("cmbInterval5.Items4"), resources.GetString("cmbInterval5.Items5"), resources.GetString("cmbInterval5.Items6")})
        Me.cmbInterval5.Location = CType(resources.GetObject("cmbInterval5.Location"), System.Drawing.Point)
        Me.cmbInterval5.MaxDropDownItems = CType(resources.GetObject("cmbInterval5.MaxDropDownItems"), Integer)
        Me.cmbInterval5.MaxLength = CType(resources.GetObject("cmbInterval5.MaxLength"), Integer)
        Me.cmbInterval5.Name = "cmbInterval5"
        Me.cmbInterval5.RightToLeft = CType(resources.GetObject("cmbInterval5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbInterval5.Size = CType(resources.GetObject("cmbInterval5.Size"), System.Drawing.Size)
        Me.cmbInterval5.TabIndex = CType(resources.GetObject("cmbInterval5.TabIndex"), Integer)
        Me.cmbInterval5.Text = resources.GetString("cmbInterval5.Text")
        Me.cmbInterval5.Visible = CType(resources.GetObject("cmbInterval5.Visible"), Boolean)
        '
        'cmbInterval4
        '
        Me.cmbInterval4.AccessibleDescription = resources.GetString("cmbInterval4.AccessibleDescription")
        Me.cmbInterval4.AccessibleName = resources.GetString("cmbInterval4.AccessibleName")
        Me.cmbInterval4.Anchor = CType(resources.GetObject("cmbInterval4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbInterval4.BackgroundImage = CType(resources.GetObject("cmbInterval4.BackgroundImage"), System.Drawing.Image)
        Me.cmbInterval4.Dock = CType(resources.GetObject("cmbInterval4.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbInterval4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInterval4.Enabled = CType(resources.GetObject("cmbInterval4.Enabled"), Boolean)
        Me.cmbInterval4.Font = CType(resources.GetObject("cmbInterval4.Font"), System.Drawing.Font)
        Me.cmbInterval4.ImeMode = CType(resources.GetObject("cmbInterval4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbInterval4.IntegralHeight = CType(resources.GetObject("cmbInterval4.IntegralHeight"), Boolean)
        Me.cmbInterval4.ItemHeight = CType(resources.GetObject("cmbInterval4.ItemHeight"), Integer)
        Me.cmbInterval4.Items.AddRange(New Object() {resources.GetString("cmbInterval4.Items"), resources.GetString("cmbInterval4.Items1"), resources.GetString("cmbInterval4.Items2"), resources.GetString("cmbInterval4.Items3"), resources.GetString("cmbInterval4.Items4"), resources.GetString("cmbInterval4.Items5"), resources.GetString("cmbInterval4.Items6")})
        Me.cmbInterval4.Location = CType(resources.GetObject("cmbInterval4.Location"), System.Drawing.Point)
        Me.cmbInterval4.MaxDropDownItems = CType(resources.GetObject("cmbInterval4.MaxDropDownItems"), Integer)
        Me.cmbInterval4.MaxLength = CType(resources.GetObject("cmbInterval4.MaxLength"), Integer)
        Me.cmbInterval4.Name = "cmbInterval4"
        Me.cmbInterval4.RightToLeft = CType(resources.GetObject("cmbInterval4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbInterval4.Size = CType(resources.GetObject("cmbInterval4.Size"), System.Drawing.Size)
        Me.cmbInterval4.TabIndex = CType(resources.GetObject("cmbInterval4.TabIndex"), Integer)
        Me.cmbInterval4.Text = resources.GetString("cmbInterval4.Text")
        Me.cmbInterval4.Visible = CType(resources.GetObject("cmbInterval4.Visible"), Boolean)
        '
        'cmbInterval3
        '
        Me.cmbInterval3.AccessibleDescription = resources.GetString("cmbInterval3.AccessibleDescription")
        Me.cmbInterval3.AccessibleName = resources.GetString("cmbInterval3.AccessibleName")
        Me.cmbInterval3.Anchor = CType(resources.GetObject("cmbInterval3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbInterval3.BackgroundImage = CType(resources.GetObject("cmbInterval3.BackgroundImage"), System.Drawing.Image)
        Me.cmbInterval3.Dock = CType(resources.GetObject("cmbInterval3.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbInterval3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInterval3.Enabled = CType(resources.GetObject("cmbInterval3.Enabled"), Boolean)
        Me.cmbInterval3.Font = CType(resources.GetObject("cmbInterval3.Font"), System.Drawing.Font)
        Me.cmbInterval3.ImeMode = CType(resources.GetObject("cmbInterval3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbInterval3.IntegralHeight = CType(resources.GetObject("cmbInterval3.IntegralHeight"), Boolean)
        Me.cmbInterval3.ItemHeight = CType(resources.GetObject("cmbInterval3.ItemHeight"), Integer)
        Me.cmbInterval3.Items.AddRange(New Object() {resources.GetString("cmbInterval3.Items"), resources.GetString("cmbInterval3.Items1"), resources.GetString("cmbInterval3.Items2"), resources.GetString("cmbInterval3.Items3"), resources.GetString("cmbInterval3.Items4"), resources.GetString("cmbInterval3.Items5"), resources.GetString("cmbInterval3.Items6")})
        Me.cmbInterval3.Location = CType(resources.GetObject("cmbInterval3.Location"), System.Drawing.Point)
        Me.cmbInterval3.MaxDropDownItems = CType(resources.GetObject("cmbInterval3.MaxDropDownItems"), Integer)
        Me.cmbInterval3.MaxLength = CType(resources.GetObject("cmbInterval3.MaxLength"), Integer)
        Me.cmbInterval3.Name = "cmbInterval3"
        Me.cmbInterval3.RightToLeft = CType(resources.GetObject("cmbInterval3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbInterval3.Size = CType(resources.GetObject("cmbInterval3.Size"), System.Drawing.Size)
        Me.cmbInterval3.TabIndex = CType(resources.GetObject("cmbInterval3.TabIndex"), Integer)
        Me.cmbInterval3.Text = resources.GetString("cmbInterval3.Text")
        Me.cmbInterval3.Visible = CType(resources.GetObject("cmbInterval3.Visible"), Boolean)
        '
        'cmbInterval2
        '
        Me.cmbInterval2.AccessibleDescription = resources.GetString("cmbInterval2.AccessibleDescription")
        Me.cmbInterval2.AccessibleName = resources.GetString("cmbInterval2.AccessibleName")
        Me.cmbInterval2.Anchor = CType(resources.GetObject("cmbInterval2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbInterval2.BackgroundImage = CType(resources.GetObject("cmbInterval2.BackgroundImage"), System.Drawing.Image)
        Me.cmbInterval2.Dock = CType(resources.GetObject("cmbInterval2.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbInterval2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInterval2.Enabled = CType(resources.GetObject("cmbInterval2.Enabled"), Boolean)
        Me.cmbInterval2.Font = CType(resources.GetObject("cmbInterval2.Font"), System.Drawing.Font)
        Me.cmbInterval2.ImeMode = CType(resources.GetObject("cmbInterval2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbInterval2.IntegralHeight = CType(resources.GetObject("cmbInterval2.IntegralHeight"), Boolean)
        Me.cmbInterval2.ItemHeight = CType(resources.GetObject("cmbInterval2.ItemHeight"), Integer)
        Me.cmbInterval2.Items.AddRange(New Object() {resources.GetString("cmbInterval2.Items"), resources.GetString("cmbInterval2.Items1"), resources.GetString("cmbInterval2.Items2"), resources.GetString("cmbInterval2.Items3"), resources.GetString("cmbInterval2.Items4"), resources.GetString("cmbInterval2.Items5"), resources.GetString("cmbInterval2.Items6")})
        Me.cmbInterval2.Location = CType(resources.GetObject("cmbInterval2.Location"), System.Drawing.Point)
        Me.cmbInterval2.MaxDropDownItems = CType(resources.GetObject("cmbInterval2.MaxDropDownItems"), Integer)
        Me.cmbInterval2.MaxLength = CType(resources.GetObject("cmbInterval2.MaxLength"), Integer)
        Me.cmbInterval2.Name = "cmbInterval2"
        Me.cmbInterval2.RightToLeft = CType(resources.GetObject("cmbInterval2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbInterval2.Size = CType(resources.GetObject("cmbInterval2.Size"), System.Drawing.Size)
        Me.cmbInterval2.TabIndex = CType(resources.GetObject("cmbInterval2.TabIndex"), Integer)
        Me.cmbInterval2.Text = resources.GetString("cmbInterval2.Text")
        Me.cmbInterval2.Visible = CType(resources.GetObject("cmbInterval2.Visible"), Boolean)
        '
        'cmbInterval1
        '
        Me.cmbInterval1.AccessibleDescription = resources.GetString("cmbInterval1.AccessibleDescription")
        Me.cmbInterval1.AccessibleName = resources.GetString("cmbInterval1.AccessibleName")
        Me.cmbInterval1.Anchor = CType(resources.GetObject("cmbInterval1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbInterval1.BackgroundImage = CType(resources.GetObject("cmbInterval1.BackgroundImage"), System.Drawing.Image)
        Me.cmbInterval1.Dock = CType(resources.GetObject("cmbInterval1.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbInterval1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInterval1.Enabled = CType(resources.GetObject("cmbInterval1.Enabled"), Boolean)
        Me.cmbInterval1.Font = CType(resources.GetObject("cmbInterval1.Font"), System.Drawing.Font)
        Me.cmbInterval1.ImeMode = CType(resources.GetObject("cmbInterval1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbInterval1.IntegralHeight = CType(resources.GetObject("cmbInterval1.IntegralHeight"), Boolean)
        Me.cmbInterval1.ItemHeight = CType(resources.GetObject("cmbInterval1.ItemHeight"), Integer)
        Me.cmbInterval1.Items.AddRange(New Object() {resources.GetString("cmbInterval1.Items"), resources.GetString("cmbInterval1.Items1"), resources.GetString("cmbInterval1.Items2"), resources.GetString("cmbInterval1.Items3"), resources.GetString("cmbInterval1.Items4"), resources.GetString("cmbInterval1.Items5"), resources.GetString("cmbInterval1.Items6")})
        Me.cmbInterval1.Location = CType(resources.GetObject("cmbInterval1.Location"), System.Drawing.Point)
        Me.cmbInterval1.MaxDropDownItems = CType(resources.GetObject("cmbInterval1.MaxDropDownItems"), Integer)
        Me.cmbInterval1.MaxLength = CType(resources.GetObject("cmbInterval1.MaxLength"), Integer)
        Me.cmbInterval1.Name = "cmbInterval1"
        Me.cmbInterval1.RightToLeft = CType(resources.GetObject("cmbInterval1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbInterval1.Size = CType(resources.GetObject("cmbInterval1.Size"), System.Drawing.Size)
        Me.cmbInterval1.TabIndex = CType(resources.GetObject("cmbInterval1.TabIndex"), Integer)
        Me.cmbInterval1.Text = resources.GetString("cmbInterval1.Text")
        Me.cmbInterval1.Visible = CType(resources.GetObject("cmbInterval1.Visible"), Boolean)
        '
        'txtID
        '
        Me.txtID.AccessibleDescription = resources.GetString("txtID.AccessibleDescription")
        Me.txtID.AccessibleName = resources.GetString("txtID.AccessibleName")
        Me.txtID.Anchor = CType(resources.GetObject("txtID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtID.AutoSize = CType(resources.GetObject("txtID.AutoSize"), Boolean)
        Me.txtID.BackgroundImage = CType(resources.GetObject("txtID.BackgroundImage"), System.Drawing.Image)
        Me.txtID.Dock = CType(resources.GetObject("txtID.Dock"), System.Windows.Forms.DockStyle)
        Me.txtID.Enabled = CType(resources.GetObject("txtID.Enabled"), Boolean)
        Me.txtID.Font = CType(resources.GetObject("txtID.Font"), System.Drawing.Font)
        Me.txtID.ImeMode = CType(resources.GetObject("txtID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtID.Location = CType(resources.GetObject("txtID.Location"), System.Drawing.Point)
        Me.txtID.MaxLength = CType(resources.GetObject("txtID.MaxLength"), Integer)
        Me.txtID.Multiline = CType(resources.GetObject("txtID.Multiline"), Boolean)
        Me.txtID.Name = "txtID"
        Me.txtID.PasswordChar = CType(resources.GetObject("txtID.PasswordChar"), Char)
        Me.txtID.RightToLeft = CType(resources.GetObject("txtID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtID.ScrollBars = CType(resources.GetObject("txtID.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtID.Size = CType(resources.GetObject("txtID.Size"), System.Drawing.Size)
        Me.txtID.TabIndex = CType(resources.GetObject("txtID.TabIndex"), Integer)
        Me.txtID.Text = resources.GetString("txtID.Text")
        Me.txtID.TextAlign = CType(resources.GetObject("txtID.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtID.Visible = CType(resources.GetObject("txtID.Visible"), Boolean)
        Me.txtID.WordWrap = CType(resources.GetObject("txtID.WordWrap"), Boolean)
        '
        'txtName
        '
        Me.txtName.AccessibleDescription = resources.GetString("txtName.AccessibleDescription")
        Me.txtName.AccessibleName = resources.GetString("txtName.AccessibleName")
        Me.txtName.Anchor = CType(resources.GetObject("txtName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtName.AutoSize = CType(resources.GetObject("txtName.AutoSize"), Boolean)
        Me.txtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtName.BackgroundImage = CType(resources.GetObject("txtName.BackgroundImage"), System.Drawing.Image)
        Me.txtName.Dock = CType(resources.GetObject("txtName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtName.Enabled = CType(resources.GetObject("txtName.Enabled"), Boolean)
        Me.txtName.Font = CType(resources.GetObject("txtName.Font"), System.Drawing.Font)
        Me.txtName.ImeMode = CType(resources.GetObject("txtName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtName.Location = CType(resources.GetObject("txtName.Location"), System.Drawing.Point)
        Me.txtName.MaxLength = CType(resources.GetObject("txtName.MaxLength"), Integer)
        Me.txtName.Multiline = CType(resources.GetObject("txtName.Multiline"), Boolean)
        Me.txtName.Name = "txtName"
        Me.txtName.PasswordChar = CType(resources.GetObject("txtName.PasswordChar"), Char)
        Me.txtName.RightToLeft = CType(resources.GetObject("txtName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtName.ScrollBars = CType(resources.GetObject("txtName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtName.Size = CType(resources.GetObject("txtName.Size"), System.Drawing.Size)
        Me.txtName.TabIndex = CType(resources.GetObject("txtName.TabIndex"), Integer)
        Me.txtName.Text = resources.GetString("txtName.Text")
        Me.txtName.TextAlign = CType(resources.GetObject("txtName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtName.Visible = CType(resources.GetObject("txtName.Visible"), Boolean)
        Me.txtName.WordWrap = CType(resources.GetObject("txtName.WordWrap"), Boolean)
        '
        'lblFix1
        '
        Me.lblFix1.AccessibleDescription = resources.GetString("lblFix1.AccessibleDescription")
        Me.lblFix1.AccessibleName = resources.GetString("lblFix1.AccessibleName")
        Me.lblFix1.Anchor = CType(resources.GetObject("lblFix1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix1.AutoSize = CType(resources.GetObject("lblFix1.AutoSize"), Boolean)
        Me.lblFix1.Dock = CType(resources.GetObject("lblFix1.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix1.Enabled = CType(resources.GetObject("lblFix1.Enabled"), Boolean)
        Me.lblFix1.Font = CType(resources.GetObject("lblFix1.Font"), System.Drawing.Font)
        Me.lblFix1.Image = CType(resources.GetObject("lblFix1.Image"), System.Drawing.Image)
        Me.lblFix1.ImageAlign = CType(resources.GetObject("lblFix1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix1.ImageIndex = CType(resources.GetObject("lblFix1.ImageIndex"), Integer)
        Me.lblFix1.ImeMode = CType(resources.GetObject("lblFix1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix1.Location = CType(resources.GetObject("lblFix1.Location"), System.Drawing.Point)
        Me.lblFix1.Name = "lblFix1"
        Me.lblFix1.RightToLeft = CType(resources.GetObject("lblFix1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix1.Size = CType(resources.GetObject("lblFix1.Size"), System.Drawing.Size)
        Me.lblFix1.TabIndex = CType(resources.GetObject("lblFix1.TabIndex"), Integer)
        Me.lblFix1.Text = resources.GetString("lblFix1.Text")
        Me.lblFix1.TextAlign = CType(resources.GetObject("lblFix1.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix1.Visible = CType(resources.GetObject("lblFix1.Visible"), Boolean)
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
        'Label14
        '
        Me.Label14.AccessibleDescription = resources.GetString("Label14.AccessibleDescription")
        Me.Label14.AccessibleName = resources.GetString("Label14.AccessibleName")
        Me.Label14.Anchor = CType(resources.GetObject("Label14.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = CType(resources.GetObject("Label14.AutoSize"), Boolean)
        Me.Label14.Dock = CType(resources.GetObject("Label14.Dock"), System.Windows.Forms.DockStyle)
        Me.Label14.Enabled = CType(resources.GetObject("Label14.Enabled"), Boolean)
        Me.Label14.Font = CType(resources.GetObject("Label14.Font"), System.Drawing.Font)
        Me.Label14.Image = CType(resources.GetObject("Label14.Image"), System.Drawing.Image)
        Me.Label14.ImageAlign = CType(resources.GetObject("Label14.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label14.ImageIndex = CType(resources.GetObject("Label14.ImageIndex"), Integer)
        Me.Label14.ImeMode = CType(resources.GetObject("Label14.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label14.Location = CType(resources.GetObject("Label14.Location"), System.Drawing.Point)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = CType(resources.GetObject("Label14.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label14.Size = CType(resources.GetObject("Label14.Size"), System.Drawing.Size)
        Me.Label14.TabIndex = CType(resources.GetObject("Label14.TabIndex"), Integer)
        Me.Label14.Text = resources.GetString("Label14.Text")
        Me.Label14.TextAlign = CType(resources.GetObject("Label14.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label14.Visible = CType(resources.GetObject("Label14.Visible"), Boolean)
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
        'Label12
        '
        Me.Label12.AccessibleDescription = resources.GetString("Label12.AccessibleDescription")
        Me.Label12.AccessibleName = resources.GetString("Label12.AccessibleName")
        Me.Label12.Anchor = CType(resources.GetObject("Label12.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = CType(resources.GetObject("Label12.AutoSize"), Boolean)
        Me.Label12.Dock = CType(resources.GetObject("Label12.Dock"), System.Windows.Forms.DockStyle)
        Me.Label12.Enabled = CType(resources.GetObject("Label12.Enabled"), Boolean)
        Me.Label12.Font = CType(resources.GetObject("Label12.Font"), System.Drawing.Font)
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.ImageAlign = CType(resources.GetObject("Label12.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label12.ImageIndex = CType(resources.GetObject("Label12.ImageIndex"), Integer)
        Me.Label12.ImeMode = CType(resources.GetObject("Label12.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label12.Location = CType(resources.GetObject("Label12.Location"), System.Drawing.Point)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = CType(resources.GetObject("Label12.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label12.Size = CType(resources.GetObject("Label12.Size"), System.Drawing.Size)
        Me.Label12.TabIndex = CType(resources.GetObject("Label12.TabIndex"), Integer)
        Me.Label12.Text = resources.GetString("Label12.Text")
        Me.Label12.TextAlign = CType(resources.GetObject("Label12.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label12.Visible = CType(resources.GetObject("Label12.Visible"), Boolean)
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
        'Label10
        '
        Me.Label10.AccessibleDescription = resources.GetString("Label10.AccessibleDescription")
        Me.Label10.AccessibleName = resources.GetString("Label10.AccessibleName")
        Me.Label10.Anchor = CType(resources.GetObject("Label10.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = CType(resources.GetObject("Label10.AutoSize"), Boolean)
        Me.Label10.Dock = CType(resources.GetObject("Label10.Dock"), System.Windows.Forms.DockStyle)
        Me.Label10.Enabled = CType(resources.GetObject("Label10.Enabled"), Boolean)
        Me.Label10.Font = CType(resources.GetObject("Label10.Font"), System.Drawing.Font)
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.ImageAlign = CType(resources.GetObject("Label10.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label10.ImageIndex = CType(resources.GetObject("Label10.ImageIndex"), Integer)
        Me.Label10.ImeMode = CType(resources.GetObject("Label10.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label10.Location = CType(resources.GetObject("Label10.Location"), System.Drawing.Point)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = CType(resources.GetObject("Label10.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label10.Size = CType(resources.GetObject("Label10.Size"), System.Drawing.Size)
        Me.Label10.TabIndex = CType(resources.GetObject("Label10.TabIndex"), Integer)
        Me.Label10.Text = resources.GetString("Label10.Text")
        Me.Label10.TextAlign = CType(resources.GetObject("Label10.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label10.Visible = CType(resources.GetObject("Label10.Visible"), Boolean)
        '
        'lblFix6
        '
        Me.lblFix6.AccessibleDescription = resources.GetString("lblFix6.AccessibleDescription")
        Me.lblFix6.AccessibleName = resources.GetString("lblFix6.AccessibleName")
        Me.lblFix6.Anchor = CType(resources.GetObject("lblFix6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix6.AutoSize = CType(resources.GetObject("lblFix6.AutoSize"), Boolean)
        Me.lblFix6.Dock = CType(resources.GetObject("lblFix6.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix6.Enabled = CType(resources.GetObject("lblFix6.Enabled"), Boolean)
        Me.lblFix6.Font = CType(resources.GetObject("lblFix6.Font"), System.Drawing.Font)
        Me.lblFix6.Image = CType(resources.GetObject("lblFix6.Image"), System.Drawing.Image)
        Me.lblFix6.ImageAlign = CType(resources.GetObject("lblFix6.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix6.ImageIndex = CType(resources.GetObject("lblFix6.ImageIndex"), Integer)
        Me.lblFix6.ImeMode = CType(resources.GetObject("lblFix6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix6.Location = CType(resources.GetObject("lblFix6.Location"), System.Drawing.Point)
        Me.lblFix6.Name = "lblFix6"
        Me.lblFix6.RightToLeft = CType(resources.GetObject("lblFix6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix6.Size = CType(resources.GetObject("lblFix6.Size"), System.Drawing.Size)
        Me.lblFix6.TabIndex = CType(resources.GetObject("lblFix6.TabIndex"), Integer)
        Me.lblFix6.Text = resources.GetString("lblFix6.Text")
        Me.lblFix6.TextAlign = CType(resources.GetObject("lblFix6.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix6.Visible = CType(resources.GetObject("lblFix6.Visible"), Boolean)
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = resources.GetString("Label8.AccessibleDescription")
        Me.Label8.AccessibleName = resources.GetString("Label8.AccessibleName")
        Me.Label8.Anchor = CType(resources.GetObject("Label8.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = CType(resources.GetObject("Label8.AutoSize"), Boolean)
        Me.Label8.Dock = CType(resources.GetObject("Label8.Dock"), System.Windows.Forms.DockStyle)
        Me.Label8.Enabled = CType(resources.GetObject("Label8.Enabled"), Boolean)
        Me.Label8.Font = CType(resources.GetObject("Label8.Font"), System.Drawing.Font)
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.ImageAlign = CType(resources.GetObject("Label8.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label8.ImageIndex = CType(resources.GetObject("Label8.ImageIndex"), Integer)
        Me.Label8.ImeMode = CType(resources.GetObject("Label8.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label8.Location = CType(resources.GetObject("Label8.Location"), System.Drawing.Point)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = CType(resources.GetObject("Label8.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label8.Size = CType(resources.GetObject("Label8.Size"), System.Drawing.Size)
        Me.Label8.TabIndex = CType(resources.GetObject("Label8.TabIndex"), Integer)
        Me.Label8.Text = resources.GetString("Label8.Text")
        Me.Label8.TextAlign = CType(resources.GetObject("Label8.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label8.Visible = CType(resources.GetObject("Label8.Visible"), Boolean)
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
        'lblFix3
        '
        Me.lblFix3.AccessibleDescription = resources.GetString("lblFix3.AccessibleDescription")
        Me.lblFix3.AccessibleName = resources.GetString("lblFix3.AccessibleName")
        Me.lblFix3.Anchor = CType(resources.GetObject("lblFix3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix3.AutoSize = CType(resources.GetObject("lblFix3.AutoSize"), Boolean)
        Me.lblFix3.Dock = CType(resources.GetObject("lblFix3.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix3.Enabled = CType(resources.GetObject("lblFix3.Enabled"), Boolean)
        Me.lblFix3.Font = CType(resources.GetObject("lblFix3.Font"), System.Drawing.Font)
        Me.lblFix3.Image = CType(resources.GetObject("lblFix3.Image"), System.Drawing.Image)
        Me.lblFix3.ImageAlign = CType(resources.GetObject("lblFix3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix3.ImageIndex = CType(resources.GetObject("lblFix3.ImageIndex"), Integer)
        Me.lblFix3.ImeMode = CType(resources.GetObject("lblFix3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix3.Location = CType(resources.GetObject("lblFix3.Location"), System.Drawing.Point)
        Me.lblFix3.Name = "lblFix3"
        Me.lblFix3.RightToLeft = CType(resources.GetObject("lblFix3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix3.Size = CType(resources.GetObject("lblFix3.Size"), System.Drawing.Size)
        Me.lblFix3.TabIndex = CType(resources.GetObject("lblFix3.TabIndex"), Integer)
        Me.lblFix3.Text = resources.GetString("lblFix3.Text")
        Me.lblFix3.TextAlign = CType(resources.GetObject("lblFix3.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix3.Visible = CType(resources.GetObject("lblFix3.Visible"), Boolean)
        '
        'lblFix2
        '
        Me.lblFix2.AccessibleDescription = resources.GetString("lblFix2.AccessibleDescription")
        Me.lblFix2.AccessibleName = resources.GetString("lblFix2.AccessibleName")
        Me.lblFix2.Anchor = CType(resources.GetObject("lblFix2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix2.AutoSize = CType(resources.GetObject("lblFix2.AutoSize"), Boolean)
        Me.lblFix2.Dock = CType(resources.GetObject("lblFix2.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix2.Enabled = CType(resources.GetObject("lblFix2.Enabled"), Boolean)
        Me.lblFix2.Font = CType(resources.GetObject("lblFix2.Font"), System.Drawing.Font)
        Me.lblFix2.Image = CType(resources.GetObject("lblFix2.Image"), System.Drawing.Image)
        Me.lblFix2.ImageAlign = CType(resources.GetObject("lblFix2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix2.ImageIndex = CType(resources.GetObject("lblFix2.ImageIndex"), Integer)
        Me.lblFix2.ImeMode = CType(resources.GetObject("lblFix2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix2.Location = CType(resources.GetObject("lblFix2.Location"), System.Drawing.Point)
        Me.lblFix2.Name = "lblFix2"
        Me.lblFix2.RightToLeft = CType(resources.GetObject("lblFix2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix2.Size = CType(resources.GetObject("lblFix2.Size"), System.Drawing.Size)
        Me.lblFix2.TabIndex = CType(resources.GetObject("lblFix2.TabIndex"), Integer)
        Me.lblFix2.Text = resources.GetString("lblFix2.Text")
        Me.lblFix2.TextAlign = CType(resources.GetObject("lblFix2.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix2.Visible = CType(resources.GetObject("lblFix2.Visible"), Boolean)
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
        'vasMain
        '
        Me.vasMain.About = "2.5.1013.2002"
        Me.vasMain.AccessibleDescription = resources.GetString("vasMain.AccessibleDescription")
        Me.vasMain.AccessibleName = resources.GetString("vasMain.AccessibleName")
        Me.vasMain.Anchor = CType(resources.GetObject("vasMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.vasMain.BackColor = System.Drawing.SystemColors.Control
        Me.vasMain.BackgroundImage = CType(resources.GetObject("vasMain.BackgroundImage"), System.Drawing.Image)
        Me.vasMain.Dock = CType(resources.GetObject("vasMain.Dock"), System.Windows.Forms.DockStyle)
        Me.vasMain.EditModeReplace = True
        Me.vasMain.Enabled = CType(resources.GetObject("vasMain.Enabled"), Boolean)
        Me.vasMain.Font = CType(resources.GetObject("vasMain.Font"), System.Drawing.Font)
        Me.vasMain.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.vasMain.ImeMode = CType(resources.GetObject("vasMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.vasMain.Location = CType(resources.GetObject("vasMain.Location"), System.Drawing.Point)
        Me.vasMain.Name = "vasMain"
        Me.vasMain.RightToLeft = CType(resources.GetObject("vasMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.vasMain.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.vasMain_Sheet1})
        Me.vasMain.Size = CType(resources.GetObject("vasMain.Size"), System.Drawing.Size)
        Me.vasMain.TabIndex = CType(resources.GetObject("vasMain.TabIndex"), Integer)
        Me.vasMain.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.vasMain.Visible = CType(resources.GetObject("vasMain.Visible"), Boolean)
        '
        'vasMain_Sheet1
        '
        Me.vasMain_Sheet1.Reset()
        Me.vasMain_Sheet1.SheetName = "Sheet1"
        Me.vasMain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.vasMain_Sheet1.ColumnCount = 2
        Me.vasMain_Sheet1.RowCount = 50
        Me.vasMain_Sheet1.ColumnHeader.Columns.Default.Resizable = False
        Me.vasMain_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.vasMain_Sheet1.ColumnHeader.Rows.Get(0).Height = 16.0!
        Me.vasMain_Sheet1.Columns.Default.Resizable = False
        Me.vasMain_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.vasMain_Sheet1.Columns.Default.Width = 64.0!
        TextCellType1.MaxLength = 30
        Me.vasMain_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.vasMain_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.vasMain_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.vasMain_Sheet1.Columns.Get(0).Width = 128.0!
        Me.vasMain_Sheet1.Columns.Get(1).Visible = False
        TextCellType2.MaxLength = 60
        Me.vasMain_Sheet1.DefaultStyle.CellType = TextCellType2
        Me.vasMain_Sheet1.DefaultStyle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.vasMain_Sheet1.DefaultStyle.Locked = False
        Me.vasMain_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.vasMain_Sheet1.FrozenColumnCount = 1
        Me.vasMain_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.vasMain_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.vasMain_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.vasMain_Sheet1.Rows.Default.Height = 13.0!
        Me.vasMain_Sheet1.Rows.Default.Resizable = False
        Me.vasMain_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(0).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(1).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(1).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(2).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(2).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(3).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(3).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(4).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(4).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(5).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(5).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(6).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(6).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(7).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(7).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(8).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(8).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(9).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(9).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(10).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(10).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(11).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(11).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(12).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(12).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(13).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(13).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(14).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(14).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(15).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(15).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(16).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(16).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(17).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(17).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(18).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(18).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(19).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(19).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(20).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(20).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(21).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(21).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(22).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(22).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(23).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(23).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(24).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(24).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(25).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(25).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(26).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(26).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(27).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(27).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(28).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(28).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(29).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(29).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(30).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(30).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(31).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(31).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(32).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(32).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(33).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(33).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(34).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(34).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(35).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(35).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(36).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(36).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(37).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(37).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(38).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(38).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(39).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(39).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(40).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(40).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(41).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(41).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(42).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(42).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(43).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(43).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(44).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(44).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(45).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(45).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(46).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(46).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(47).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(47).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(48).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(48).Height = 16.0!
        Me.vasMain_Sheet1.Rows.Get(49).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasMain_Sheet1.Rows.Get(49).Height = 16.0!
        Me.vasMain_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.vasMain_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.vasMain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.vasMain.SetViewportLeftColumn(0, 0, 1)
        Me.vasMain.SetActiveViewport(0, 0, -1)
        '
        'frmMenteMeasMode
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.grpBoxMain)
        Me.Controls.Add(Me.btnExit)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmMenteMeasMode"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.grpBoxMain.ResumeLayout(False)
        Me.grpBoxSub.ResumeLayout(False)
        CType(Me.vasMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vasMain_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
