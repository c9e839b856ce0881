Partial Class frmGraphStdVal
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGraphStdVal))
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnEntry = New System.Windows.Forms.Button
        Me.grpBox4 = New System.Windows.Forms.GroupBox
        Me.grpBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtHoSID = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtHoSIS = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtHoAID = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtHoAIS = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.grpBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtHpSID = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtHpSIS = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtHpAID = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtHpAIS = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.grpBox3 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbModeSelect = New System.Windows.Forms.ComboBox
        Me.grpBox1 = New System.Windows.Forms.GroupBox
        Me.cmbTmHome = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmbTm = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbHi3 = New System.Windows.Forms.ComboBox
        Me.cmbHi1 = New System.Windows.Forms.ComboBox
        Me.cmbLo3 = New System.Windows.Forms.ComboBox
        Me.cmbLo1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblFix2 = New System.Windows.Forms.Label
        Me.lblFix1 = New System.Windows.Forms.Label
        Me.grpBox4.SuspendLayout()
        Me.grpBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.grpBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpBox3.SuspendLayout()
        Me.grpBox1.SuspendLayout()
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
        'grpBox4
        '
        Me.grpBox4.AccessibleDescription = resources.GetString("grpBox4.AccessibleDescription")
        Me.grpBox4.AccessibleName = resources.GetString("grpBox4.AccessibleName")
        Me.grpBox4.Anchor = CType(resources.GetObject("grpBox4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBox4.BackgroundImage = CType(resources.GetObject("grpBox4.BackgroundImage"), System.Drawing.Image)
        Me.grpBox4.Controls.Add(Me.grpBox6)
        Me.grpBox4.Controls.Add(Me.grpBox5)
        Me.grpBox4.Controls.Add(Me.grpBox3)
        Me.grpBox4.Dock = CType(resources.GetObject("grpBox4.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBox4.Enabled = CType(resources.GetObject("grpBox4.Enabled"), Boolean)
        Me.grpBox4.Font = CType(resources.GetObject("grpBox4.Font"), System.Drawing.Font)
        Me.grpBox4.ImeMode = CType(resources.GetObject("grpBox4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBox4.Location = CType(resources.GetObject("grpBox4.Location"), System.Drawing.Point)
        Me.grpBox4.Name = "grpBox4"
        Me.grpBox4.RightToLeft = CType(resources.GetObject("grpBox4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBox4.Size = CType(resources.GetObject("grpBox4.Size"), System.Drawing.Size)
        Me.grpBox4.TabIndex = CType(resources.GetObject("grpBox4.TabIndex"), Integer)
        Me.grpBox4.TabStop = False
        Me.grpBox4.Text = resources.GetString("grpBox4.Text")
        Me.grpBox4.Visible = CType(resources.GetObject("grpBox4.Visible"), Boolean)
        '
        'grpBox6
        '
        Me.grpBox6.AccessibleDescription = resources.GetString("grpBox6.AccessibleDescription")
        Me.grpBox6.AccessibleName = resources.GetString("grpBox6.AccessibleName")
        Me.grpBox6.Anchor = CType(resources.GetObject("grpBox6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBox6.BackgroundImage = CType(resources.GetObject("grpBox6.BackgroundImage"), System.Drawing.Image)
        Me.grpBox6.Controls.Add(Me.GroupBox5)
        Me.grpBox6.Controls.Add(Me.GroupBox6)
        Me.grpBox6.Dock = CType(resources.GetObject("grpBox6.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBox6.Enabled = CType(resources.GetObject("grpBox6.Enabled"), Boolean)
        Me.grpBox6.Font = CType(resources.GetObject("grpBox6.Font"), System.Drawing.Font)
        Me.grpBox6.ImeMode = CType(resources.GetObject("grpBox6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBox6.Location = CType(resources.GetObject("grpBox6.Location"), System.Drawing.Point)
        Me.grpBox6.Name = "grpBox6"
        Me.grpBox6.RightToLeft = CType(resources.GetObject("grpBox6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBox6.Size = CType(resources.GetObject("grpBox6.Size"), System.Drawing.Size)
        Me.grpBox6.TabIndex = CType(resources.GetObject("grpBox6.TabIndex"), Integer)
        Me.grpBox6.TabStop = False
        Me.grpBox6.Text = resources.GetString("grpBox6.Text")
        Me.grpBox6.Visible = CType(resources.GetObject("grpBox6.Visible"), Boolean)
        '
        'GroupBox5
        '
        Me.GroupBox5.AccessibleDescription = resources.GetString("GroupBox5.AccessibleDescription")
        Me.GroupBox5.AccessibleName = resources.GetString("GroupBox5.AccessibleName")
        Me.GroupBox5.Anchor = CType(resources.GetObject("GroupBox5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackgroundImage = CType(resources.GetObject("GroupBox5.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.txtHoSID)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.txtHoSIS)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Dock = CType(resources.GetObject("GroupBox5.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox5.Enabled = CType(resources.GetObject("GroupBox5.Enabled"), Boolean)
        Me.GroupBox5.Font = CType(resources.GetObject("GroupBox5.Font"), System.Drawing.Font)
        Me.GroupBox5.ImeMode = CType(resources.GetObject("GroupBox5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox5.Location = CType(resources.GetObject("GroupBox5.Location"), System.Drawing.Point)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = CType(resources.GetObject("GroupBox5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox5.Size = CType(resources.GetObject("GroupBox5.Size"), System.Drawing.Size)
        Me.GroupBox5.TabIndex = CType(resources.GetObject("GroupBox5.TabIndex"), Integer)
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = resources.GetString("GroupBox5.Text")
        Me.GroupBox5.Visible = CType(resources.GetObject("GroupBox5.Visible"), Boolean)
        '
        'Label13
        '
        Me.Label13.AccessibleDescription = resources.GetString("Label13.AccessibleDescription")
        Me.Label13.AccessibleName = resources.GetString("Label13.AccessibleName")
        Me.Label13.Anchor = CType(resources.GetObject("Label13.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = CType(resources.GetObject("Label13.AutoSize"), Boolean)
        Me.Label13.Dock = CType(resources.GetObject("Label13.Dock"), System.Windows.Forms.DockStyle)
        Me.Label13.Enabled = CType(resources.GetObject("Label13.Enabled"), Boolean)
        Me.Label13.Font = CType(resources.GetObject("Label13.Font"), System.Drawing.Font)
        Me.Label13.Image = CType(resources.GetObject("Label13.Image"), System.Drawing.Image)
        Me.Label13.ImageAlign = CType(resources.GetObject("Label13.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label13.ImageIndex = CType(resources.GetObject("Label13.ImageIndex"), Integer)
        Me.Label13.ImeMode = CType(resources.GetObject("Label13.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label13.Location = CType(resources.GetObject("Label13.Location"), System.Drawing.Point)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = CType(resources.GetObject("Label13.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label13.Size = CType(resources.GetObject("Label13.Size"), System.Drawing.Size)
        Me.Label13.TabIndex = CType(resources.GetObject("Label13.TabIndex"), Integer)
        Me.Label13.Text = resources.GetString("Label13.Text")
        Me.Label13.TextAlign = CType(resources.GetObject("Label13.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label13.Visible = CType(resources.GetObject("Label13.Visible"), Boolean)
        '
        'txtHoSID
        '
        Me.txtHoSID.AccessibleDescription = resources.GetString("txtHoSID.AccessibleDescription")
        Me.txtHoSID.AccessibleName = resources.GetString("txtHoSID.AccessibleName")
        Me.txtHoSID.Anchor = CType(resources.GetObject("txtHoSID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtHoSID.AutoSize = CType(resources.GetObject("txtHoSID.AutoSize"), Boolean)
        Me.txtHoSID.BackgroundImage = CType(resources.GetObject("txtHoSID.BackgroundImage"), System.Drawing.Image)
        Me.txtHoSID.Dock = CType(resources.GetObject("txtHoSID.Dock"), System.Windows.Forms.DockStyle)
        Me.txtHoSID.Enabled = CType(resources.GetObject("txtHoSID.Enabled"), Boolean)
        Me.txtHoSID.Font = CType(resources.GetObject("txtHoSID.Font"), System.Drawing.Font)
        Me.txtHoSID.ImeMode = CType(resources.GetObject("txtHoSID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtHoSID.Location = CType(resources.GetObject("txtHoSID.Location"), System.Drawing.Point)
        Me.txtHoSID.MaxLength = CType(resources.GetObject("txtHoSID.MaxLength"), Integer)
        Me.txtHoSID.Multiline = CType(resources.GetObject("txtHoSID.Multiline"), Boolean)
        Me.txtHoSID.Name = "txtHoSID"
        Me.txtHoSID.PasswordChar = CType(resources.GetObject("txtHoSID.PasswordChar"), Char)
        Me.txtHoSID.RightToLeft = CType(resources.GetObject("txtHoSID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtHoSID.ScrollBars = CType(resources.GetObject("txtHoSID.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtHoSID.Size = CType(resources.GetObject("txtHoSID.Size"), System.Drawing.Size)
        Me.txtHoSID.TabIndex = CType(resources.GetObject("txtHoSID.TabIndex"), Integer)
        Me.txtHoSID.Text = resources.GetString("txtHoSID.Text")
        Me.txtHoSID.TextAlign = CType(resources.GetObject("txtHoSID.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtHoSID.Visible = CType(resources.GetObject("txtHoSID.Visible"), Boolean)
        Me.txtHoSID.WordWrap = CType(resources.GetObject("txtHoSID.WordWrap"), Boolean)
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
        'Label15
        '
        Me.Label15.AccessibleDescription = resources.GetString("Label15.AccessibleDescription")
        Me.Label15.AccessibleName = resources.GetString("Label15.AccessibleName")
        Me.Label15.Anchor = CType(resources.GetObject("Label15.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = CType(resources.GetObject("Label15.AutoSize"), Boolean)
        Me.Label15.Dock = CType(resources.GetObject("Label15.Dock"), System.Windows.Forms.DockStyle)
        Me.Label15.Enabled = CType(resources.GetObject("Label15.Enabled"), Boolean)
        Me.Label15.Font = CType(resources.GetObject("Label15.Font"), System.Drawing.Font)
        Me.Label15.Image = CType(resources.GetObject("Label15.Image"), System.Drawing.Image)
        Me.Label15.ImageAlign = CType(resources.GetObject("Label15.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label15.ImageIndex = CType(resources.GetObject("Label15.ImageIndex"), Integer)
        Me.Label15.ImeMode = CType(resources.GetObject("Label15.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label15.Location = CType(resources.GetObject("Label15.Location"), System.Drawing.Point)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = CType(resources.GetObject("Label15.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label15.Size = CType(resources.GetObject("Label15.Size"), System.Drawing.Size)
        Me.Label15.TabIndex = CType(resources.GetObject("Label15.TabIndex"), Integer)
        Me.Label15.Text = resources.GetString("Label15.Text")
        Me.Label15.TextAlign = CType(resources.GetObject("Label15.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label15.Visible = CType(resources.GetObject("Label15.Visible"), Boolean)
        '
        'txtHoSIS
        '
        Me.txtHoSIS.AccessibleDescription = resources.GetString("txtHoSIS.AccessibleDescription")
        Me.txtHoSIS.AccessibleName = resources.GetString("txtHoSIS.AccessibleName")
        Me.txtHoSIS.Anchor = CType(resources.GetObject("txtHoSIS.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtHoSIS.AutoSize = CType(resources.GetObject("txtHoSIS.AutoSize"), Boolean)
        Me.txtHoSIS.BackgroundImage = CType(resources.GetObject("txtHoSIS.BackgroundImage"), System.Drawing.Image)
        Me.txtHoSIS.Dock = CType(resources.GetObject("txtHoSIS.Dock"), System.Windows.Forms.DockStyle)
        Me.txtHoSIS.Enabled = CType(resources.GetObject("txtHoSIS.Enabled"), Boolean)
        Me.txtHoSIS.Font = CType(resources.GetObject("txtHoSIS.Font"), System.Drawing.Font)
        Me.txtHoSIS.ImeMode = CType(resources.GetObject("txtHoSIS.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtHoSIS.Location = CType(resources.GetObject("txtHoSIS.Location"), System.Drawing.Point)
        Me.txtHoSIS.MaxLength = CType(resources.GetObject("txtHoSIS.MaxLength"), Integer)
        Me.txtHoSIS.Multiline = CType(resources.GetObject("txtHoSIS.Multiline"), Boolean)
        Me.txtHoSIS.Name = "txtHoSIS"
        Me.txtHoSIS.PasswordChar = CType(resources.GetObject("txtHoSIS.PasswordChar"), Char)
        Me.txtHoSIS.RightToLeft = CType(resources.GetObject("txtHoSIS.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtHoSIS.ScrollBars = CType(resources.GetObject("txtHoSIS.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtHoSIS.Size = CType(resources.GetObject("txtHoSIS.Size"), System.Drawing.Size)
        Me.txtHoSIS.TabIndex = CType(resources.GetObject("txtHoSIS.TabIndex"), Integer)
        Me.txtHoSIS.Text = resources.GetString("txtHoSIS.Text")
        Me.txtHoSIS.TextAlign = CType(resources.GetObject("txtHoSIS.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtHoSIS.Visible = CType(resources.GetObject("txtHoSIS.Visible"), Boolean)
        Me.txtHoSIS.WordWrap = CType(resources.GetObject("txtHoSIS.WordWrap"), Boolean)
        '
        'Label16
        '
        Me.Label16.AccessibleDescription = resources.GetString("Label16.AccessibleDescription")
        Me.Label16.AccessibleName = resources.GetString("Label16.AccessibleName")
        Me.Label16.Anchor = CType(resources.GetObject("Label16.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = CType(resources.GetObject("Label16.AutoSize"), Boolean)
        Me.Label16.Dock = CType(resources.GetObject("Label16.Dock"), System.Windows.Forms.DockStyle)
        Me.Label16.Enabled = CType(resources.GetObject("Label16.Enabled"), Boolean)
        Me.Label16.Font = CType(resources.GetObject("Label16.Font"), System.Drawing.Font)
        Me.Label16.Image = CType(resources.GetObject("Label16.Image"), System.Drawing.Image)
        Me.Label16.ImageAlign = CType(resources.GetObject("Label16.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label16.ImageIndex = CType(resources.GetObject("Label16.ImageIndex"), Integer)
        Me.Label16.ImeMode = CType(resources.GetObject("Label16.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label16.Location = CType(resources.GetObject("Label16.Location"), System.Drawing.Point)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = CType(resources.GetObject("Label16.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label16.Size = CType(resources.GetObject("Label16.Size"), System.Drawing.Size)
        Me.Label16.TabIndex = CType(resources.GetObject("Label16.TabIndex"), Integer)
        Me.Label16.Text = resources.GetString("Label16.Text")
        Me.Label16.TextAlign = CType(resources.GetObject("Label16.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label16.Visible = CType(resources.GetObject("Label16.Visible"), Boolean)
        '
        'GroupBox6
        '
        Me.GroupBox6.AccessibleDescription = resources.GetString("GroupBox6.AccessibleDescription")
        Me.GroupBox6.AccessibleName = resources.GetString("GroupBox6.AccessibleName")
        Me.GroupBox6.Anchor = CType(resources.GetObject("GroupBox6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.BackgroundImage = CType(resources.GetObject("GroupBox6.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.txtHoAID)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.txtHoAIS)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Dock = CType(resources.GetObject("GroupBox6.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox6.Enabled = CType(resources.GetObject("GroupBox6.Enabled"), Boolean)
        Me.GroupBox6.Font = CType(resources.GetObject("GroupBox6.Font"), System.Drawing.Font)
        Me.GroupBox6.ImeMode = CType(resources.GetObject("GroupBox6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox6.Location = CType(resources.GetObject("GroupBox6.Location"), System.Drawing.Point)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = CType(resources.GetObject("GroupBox6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox6.Size = CType(resources.GetObject("GroupBox6.Size"), System.Drawing.Size)
        Me.GroupBox6.TabIndex = CType(resources.GetObject("GroupBox6.TabIndex"), Integer)
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = resources.GetString("GroupBox6.Text")
        Me.GroupBox6.Visible = CType(resources.GetObject("GroupBox6.Visible"), Boolean)
        '
        'Label17
        '
        Me.Label17.AccessibleDescription = resources.GetString("Label17.AccessibleDescription")
        Me.Label17.AccessibleName = resources.GetString("Label17.AccessibleName")
        Me.Label17.Anchor = CType(resources.GetObject("Label17.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = CType(resources.GetObject("Label17.AutoSize"), Boolean)
        Me.Label17.Dock = CType(resources.GetObject("Label17.Dock"), System.Windows.Forms.DockStyle)
        Me.Label17.Enabled = CType(resources.GetObject("Label17.Enabled"), Boolean)
        Me.Label17.Font = CType(resources.GetObject("Label17.Font"), System.Drawing.Font)
        Me.Label17.Image = CType(resources.GetObject("Label17.Image"), System.Drawing.Image)
        Me.Label17.ImageAlign = CType(resources.GetObject("Label17.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label17.ImageIndex = CType(resources.GetObject("Label17.ImageIndex"), Integer)
        Me.Label17.ImeMode = CType(resources.GetObject("Label17.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label17.Location = CType(resources.GetObject("Label17.Location"), System.Drawing.Point)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = CType(resources.GetObject("Label17.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label17.Size = CType(resources.GetObject("Label17.Size"), System.Drawing.Size)
        Me.Label17.TabIndex = CType(resources.GetObject("Label17.TabIndex"), Integer)
        Me.Label17.Text = resources.GetString("Label17.Text")
        Me.Label17.TextAlign = CType(resources.GetObject("Label17.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label17.Visible = CType(resources.GetObject("Label17.Visible"), Boolean)
        '
        'txtHoAID
        '
        Me.txtHoAID.AccessibleDescription = resources.GetString("txtHoAID.AccessibleDescription")
        Me.txtHoAID.AccessibleName = resources.GetString("txtHoAID.AccessibleName")
        Me.txtHoAID.Anchor = CType(resources.GetObject("txtHoAID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtHoAID.AutoSize = CType(resources.GetObject("txtHoAID.AutoSize"), Boolean)
        Me.txtHoAID.BackgroundImage = CType(resources.GetObject("txtHoAID.BackgroundImage"), System.Drawing.Image)
        Me.txtHoAID.Dock = CType(resources.GetObject("txtHoAID.Dock"), System.Windows.Forms.DockStyle)
        Me.txtHoAID.Enabled = CType(resources.GetObject("txtHoAID.Enabled"), Boolean)
        Me.txtHoAID.Font = CType(resources.GetObject("txtHoAID.Font"), System.Drawing.Font)
        Me.txtHoAID.ImeMode = CType(resources.GetObject("txtHoAID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtHoAID.Location = CType(resources.GetObject("txtHoAID.Location"), System.Drawing.Point)
        Me.txtHoAID.MaxLength = CType(resources.GetObject("txtHoAID.MaxLength"), Integer)
        Me.txtHoAID.Multiline = CType(resources.GetObject("txtHoAID.Multiline"), Boolean)
        Me.txtHoAID.Name = "txtHoAID"
        Me.txtHoAID.PasswordChar = CType(resources.GetObject("txtHoAID.PasswordChar"), Char)
        Me.txtHoAID.RightToLeft = CType(resources.GetObject("txtHoAID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtHoAID.ScrollBars = CType(resources.GetObject("txtHoAID.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtHoAID.Size = CType(resources.GetObject("txtHoAID.Size"), System.Drawing.Size)
        Me.txtHoAID.TabIndex = CType(resources.GetObject("txtHoAID.TabIndex"), Integer)
        Me.txtHoAID.Text = resources.GetString("txtHoAID.Text")
        Me.txtHoAID.TextAlign = CType(resources.GetObject("txtHoAID.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtHoAID.Visible = CType(resources.GetObject("txtHoAID.Visible"), Boolean)
        Me.txtHoAID.WordWrap = CType(resources.GetObject("txtHoAID.WordWrap"), Boolean)
        '
        'Label18
        '
        Me.Label18.AccessibleDescription = resources.GetString("Label18.AccessibleDescription")
        Me.Label18.AccessibleName = resources.GetString("Label18.AccessibleName")
        Me.Label18.Anchor = CType(resources.GetObject("Label18.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = CType(resources.GetObject("Label18.AutoSize"), Boolean)
        Me.Label18.Dock = CType(resources.GetObject("Label18.Dock"), System.Windows.Forms.DockStyle)
        Me.Label18.Enabled = CType(resources.GetObject("Label18.Enabled"), Boolean)
        Me.Label18.Font = CType(resources.GetObject("Label18.Font"), System.Drawing.Font)
        Me.Label18.Image = CType(resources.GetObject("Label18.Image"), System.Drawing.Image)
        Me.Label18.ImageAlign = CType(resources.GetObject("Label18.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label18.ImageIndex = CType(resources.GetObject("Label18.ImageIndex"), Integer)
        Me.Label18.ImeMode = CType(resources.GetObject("Label18.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label18.Location = CType(resources.GetObject("Label18.Location"), System.Drawing.Point)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = CType(resources.GetObject("Label18.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label18.Size = CType(resources.GetObject("Label18.Size"), System.Drawing.Size)
        Me.Label18.TabIndex = CType(resources.GetObject("Label18.TabIndex"), Integer)
        Me.Label18.Text = resources.GetString("Label18.Text")
        Me.Label18.TextAlign = CType(resources.GetObject("Label18.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label18.Visible = CType(resources.GetObject("Label18.Visible"), Boolean)
        '
        'Label19
        '
        Me.Label19.AccessibleDescription = resources.GetString("Label19.AccessibleDescription")
        Me.Label19.AccessibleName = resources.GetString("Label19.AccessibleName")
        Me.Label19.Anchor = CType(resources.GetObject("Label19.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = CType(resources.GetObject("Label19.AutoSize"), Boolean)
        Me.Label19.Dock = CType(resources.GetObject("Label19.Dock"), System.Windows.Forms.DockStyle)
        Me.Label19.Enabled = CType(resources.GetObject("Label19.Enabled"), Boolean)
        Me.Label19.Font = CType(resources.GetObject("Label19.Font"), System.Drawing.Font)
        Me.Label19.Image = CType(resources.GetObject("Label19.Image"), System.Drawing.Image)
        Me.Label19.ImageAlign = CType(resources.GetObject("Label19.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label19.ImageIndex = CType(resources.GetObject("Label19.ImageIndex"), Integer)
        Me.Label19.ImeMode = CType(resources.GetObject("Label19.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label19.Location = CType(resources.GetObject("Label19.Location"), System.Drawing.Point)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = CType(resources.GetObject("Label19.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label19.Size = CType(resources.GetObject("Label19.Size"), System.Drawing.Size)
        Me.Label19.TabIndex = CType(resources.GetObject("Label19.TabIndex"), Integer)
        Me.Label19.Text = resources.GetString("Label19.Text")
        Me.Label19.TextAlign = CType(resources.GetObject("Label19.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label19.Visible = CType(resources.GetObject("Label19.Visible"), Boolean)
        '
        'txtHoAIS
        '
        Me.txtHoAIS.AccessibleDescription = resources.GetString("txtHoAIS.AccessibleDescription")
        Me.txtHoAIS.AccessibleName = resources.GetString("txtHoAIS.AccessibleName")
        Me.txtHoAIS.Anchor = CType(resources.GetObject("txtHoAIS.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtHoAIS.AutoSize = CType(resources.GetObject("txtHoAIS.AutoSize"), Boolean)
        Me.txtHoAIS.BackgroundImage = CType(resources.GetObject("txtHoAIS.BackgroundImage"), System.Drawing.Image)
        Me.txtHoAIS.Dock = CType(resources.GetObject("txtHoAIS.Dock"), System.Windows.Forms.DockStyle)
        Me.txtHoAIS.Enabled = CType(resources.GetObject("txtHoAIS.Enabled"), Boolean)
        Me.txtHoAIS.Font = CType(resources.GetObject("txtHoAIS.Font"), System.Drawing.Font)
        Me.txtHoAIS.ImeMode = CType(resources.GetObject("txtHoAIS.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtHoAIS.Location = CType(resources.GetObject("txtHoAIS.Location"), System.Drawing.Point)
        Me.txtHoAIS.MaxLength = CType(resources.GetObject("txtHoAIS.MaxLength"), Integer)
        Me.txtHoAIS.Multiline = CType(resources.GetObject("txtHoAIS.Multiline"), Boolean)
        Me.txtHoAIS.Name = "txtHoAIS"
        Me.txtHoAIS.PasswordChar = CType(resources.GetObject("txtHoAIS.PasswordChar"), Char)
        Me.txtHoAIS.RightToLeft = CType(resources.GetObject("txtHoAIS.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtHoAIS.ScrollBars = CType(resources.GetObject("txtHoAIS.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtHoAIS.Size = CType(resources.GetObject("txtHoAIS.Size"), System.Drawing.Size)
        Me.txtHoAIS.TabIndex = CType(resources.GetObject("txtHoAIS.TabIndex"), Integer)
        Me.txtHoAIS.Text = resources.GetString("txtHoAIS.Text")
        Me.txtHoAIS.TextAlign = CType(resources.GetObject("txtHoAIS.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtHoAIS.Visible = CType(resources.GetObject("txtHoAIS.Visible"), Boolean)
        Me.txtHoAIS.WordWrap = CType(resources.GetObject("txtHoAIS.WordWrap"), Boolean)
        '
        'Label20
        '
        Me.Label20.AccessibleDescription = resources.GetString("Label20.AccessibleDescription")
        Me.Label20.AccessibleName = resources.GetString("Label20.AccessibleName")
        Me.Label20.Anchor = CType(resources.GetObject("Label20.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = CType(resources.GetObject("Label20.AutoSize"), Boolean)
        Me.Label20.Dock = CType(resources.GetObject("Label20.Dock"), System.Windows.Forms.DockStyle)
        Me.Label20.Enabled = CType(resources.GetObject("Label20.Enabled"), Boolean)
        Me.Label20.Font = CType(resources.GetObject("Label20.Font"), System.Drawing.Font)
        Me.Label20.Image = CType(resources.GetObject("Label20.Image"), System.Drawing.Image)
        Me.Label20.ImageAlign = CType(resources.GetObject("Label20.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label20.ImageIndex = CType(resources.GetObject("Label20.ImageIndex"), Integer)
        Me.Label20.ImeMode = CType(resources.GetObject("Label20.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label20.Location = CType(resources.GetObject("Label20.Location"), System.Drawing.Point)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = CType(resources.GetObject("Label20.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label20.Size = CType(resources.GetObject("Label20.Size"), System.Drawing.Size)
        Me.Label20.TabIndex = CType(resources.GetObject("Label20.TabIndex"), Integer)
        Me.Label20.Text = resources.GetString("Label20.Text")
        Me.Label20.TextAlign = CType(resources.GetObject("Label20.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label20.Visible = CType(resources.GetObject("Label20.Visible"), Boolean)
        '
        'grpBox5
        '
        Me.grpBox5.AccessibleDescription = resources.GetString("grpBox5.AccessibleDescription")
        Me.grpBox5.AccessibleName = resources.GetString("grpBox5.AccessibleName")
        Me.grpBox5.Anchor = CType(resources.GetObject("grpBox5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBox5.BackgroundImage = CType(resources.GetObject("grpBox5.BackgroundImage"), System.Drawing.Image)
        Me.grpBox5.Controls.Add(Me.GroupBox3)
        Me.grpBox5.Controls.Add(Me.GroupBox2)
        Me.grpBox5.Dock = CType(resources.GetObject("grpBox5.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBox5.Enabled = CType(resources.GetObject("grpBox5.Enabled"), Boolean)
        Me.grpBox5.Font = CType(resources.GetObject("grpBox5.Font"), System.Drawing.Font)
        Me.grpBox5.ImeMode = CType(resources.GetObject("grpBox5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBox5.Location = CType(resources.GetObject("grpBox5.Location"), System.Drawing.Point)
        Me.grpBox5.Name = "grpBox5"
        Me.grpBox5.RightToLeft = CType(resources.GetObject("grpBox5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBox5.Size = CType(resources.GetObject("grpBox5.Size"), System.Drawing.Size)
        Me.grpBox5.TabIndex = CType(resources.GetObject("grpBox5.TabIndex"), Integer)
        Me.grpBox5.TabStop = False
        Me.grpBox5.Text = resources.GetString("grpBox5.Text")
        Me.grpBox5.Visible = CType(resources.GetObject("grpBox5.Visible"), Boolean)
        '
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = resources.GetString("GroupBox3.AccessibleDescription")
        Me.GroupBox3.AccessibleName = resources.GetString("GroupBox3.AccessibleName")
        Me.GroupBox3.Anchor = CType(resources.GetObject("GroupBox3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackgroundImage = CType(resources.GetObject("GroupBox3.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtHpSID)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtHpSIS)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Dock = CType(resources.GetObject("GroupBox3.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox3.Enabled = CType(resources.GetObject("GroupBox3.Enabled"), Boolean)
        Me.GroupBox3.Font = CType(resources.GetObject("GroupBox3.Font"), System.Drawing.Font)
        Me.GroupBox3.ImeMode = CType(resources.GetObject("GroupBox3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox3.Location = CType(resources.GetObject("GroupBox3.Location"), System.Drawing.Point)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = CType(resources.GetObject("GroupBox3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox3.Size = CType(resources.GetObject("GroupBox3.Size"), System.Drawing.Size)
        Me.GroupBox3.TabIndex = CType(resources.GetObject("GroupBox3.TabIndex"), Integer)
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = resources.GetString("GroupBox3.Text")
        Me.GroupBox3.Visible = CType(resources.GetObject("GroupBox3.Visible"), Boolean)
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = resources.GetString("Label9.AccessibleDescription")
        Me.Label9.AccessibleName = resources.GetString("Label9.AccessibleName")
        Me.Label9.Anchor = CType(resources.GetObject("Label9.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = CType(resources.GetObject("Label9.AutoSize"), Boolean)
        Me.Label9.Dock = CType(resources.GetObject("Label9.Dock"), System.Windows.Forms.DockStyle)
        Me.Label9.Enabled = CType(resources.GetObject("Label9.Enabled"), Boolean)
        Me.Label9.Font = CType(resources.GetObject("Label9.Font"), System.Drawing.Font)
        Me.Label9.Image = CType(resources.GetObject("Label9.Image"), System.Drawing.Image)
        Me.Label9.ImageAlign = CType(resources.GetObject("Label9.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label9.ImageIndex = CType(resources.GetObject("Label9.ImageIndex"), Integer)
        Me.Label9.ImeMode = CType(resources.GetObject("Label9.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label9.Location = CType(resources.GetObject("Label9.Location"), System.Drawing.Point)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = CType(resources.GetObject("Label9.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label9.Size = CType(resources.GetObject("Label9.Size"), System.Drawing.Size)
        Me.Label9.TabIndex = CType(resources.GetObject("Label9.TabIndex"), Integer)
        Me.Label9.Text = resources.GetString("Label9.Text")
        Me.Label9.TextAlign = CType(resources.GetObject("Label9.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label9.Visible = CType(resources.GetObject("Label9.Visible"), Boolean)
        '
        'txtHpSID
        '
        Me.txtHpSID.AccessibleDescription = resources.GetString("txtHpSID.AccessibleDescription")
        Me.txtHpSID.AccessibleName = resources.GetString("txtHpSID.AccessibleName")
        Me.txtHpSID.Anchor = CType(resources.GetObject("txtHpSID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtHpSID.AutoSize = CType(resources.GetObject("txtHpSID.AutoSize"), Boolean)
        Me.txtHpSID.BackgroundImage = CType(resources.GetObject("txtHpSID.BackgroundImage"), System.Drawing.Image)
        Me.txtHpSID.Dock = CType(resources.GetObject("txtHpSID.Dock"), System.Windows.Forms.DockStyle)
        Me.txtHpSID.Enabled = CType(resources.GetObject("txtHpSID.Enabled"), Boolean)
        Me.txtHpSID.Font = CType(resources.GetObject("txtHpSID.Font"), System.Drawing.Font)
        Me.txtHpSID.ImeMode = CType(resources.GetObject("txtHpSID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtHpSID.Location = CType(resources.GetObject("txtHpSID.Location"), System.Drawing.Point)
        Me.txtHpSID.MaxLength = CType(resources.GetObject("txtHpSID.MaxLength"), Integer)
        Me.txtHpSID.Multiline = CType(resources.GetObject("txtHpSID.Multiline"), Boolean)
        Me.txtHpSID.Name = "txtHpSID"
        Me.txtHpSID.PasswordChar = CType(resources.GetObject("txtHpSID.PasswordChar"), Char)
        Me.txtHpSID.RightToLeft = CType(resources.GetObject("txtHpSID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtHpSID.ScrollBars = CType(resources.GetObject("txtHpSID.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtHpSID.Size = CType(resources.GetObject("txtHpSID.Size"), System.Drawing.Size)
        Me.txtHpSID.TabIndex = CType(resources.GetObject("txtHpSID.TabIndex"), Integer)
        Me.txtHpSID.Text = resources.GetString("txtHpSID.Text")
        Me.txtHpSID.TextAlign = CType(resources.GetObject("txtHpSID.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtHpSID.Visible = CType(resources.GetObject("txtHpSID.Visible"), Boolean)
        Me.txtHpSID.WordWrap = CType(resources.GetObject("txtHpSID.WordWrap"), Boolean)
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
        'Label11
        '
        Me.Label11.AccessibleDescription = resources.GetString("Label11.AccessibleDescription")
        Me.Label11.AccessibleName = resources.GetString("Label11.AccessibleName")
        Me.Label11.Anchor = CType(resources.GetObject("Label11.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = CType(resources.GetObject("Label11.AutoSize"), Boolean)
        Me.Label11.Dock = CType(resources.GetObject("Label11.Dock"), System.Windows.Forms.DockStyle)
        Me.Label11.Enabled = CType(resources.GetObject("Label11.Enabled"), Boolean)
        Me.Label11.Font = CType(resources.GetObject("Label11.Font"), System.Drawing.Font)
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.ImageAlign = CType(resources.GetObject("Label11.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label11.ImageIndex = CType(resources.GetObject("Label11.ImageIndex"), Integer)
        Me.Label11.ImeMode = CType(resources.GetObject("Label11.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label11.Location = CType(resources.GetObject("Label11.Location"), System.Drawing.Point)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = CType(resources.GetObject("Label11.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label11.Size = CType(resources.GetObject("Label11.Size"), System.Drawing.Size)
        Me.Label11.TabIndex = CType(resources.GetObject("Label11.TabIndex"), Integer)
        Me.Label11.Text = resources.GetString("Label11.Text")
        Me.Label11.TextAlign = CType(resources.GetObject("Label11.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label11.Visible = CType(resources.GetObject("Label11.Visible"), Boolean)
        '
        'txtHpSIS
        '
        Me.txtHpSIS.AccessibleDescription = resources.GetString("txtHpSIS.AccessibleDescription")
        Me.txtHpSIS.AccessibleName = resources.GetString("txtHpSIS.AccessibleName")
        Me.txtHpSIS.Anchor = CType(resources.GetObject("txtHpSIS.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtHpSIS.AutoSize = CType(resources.GetObject("txtHpSIS.AutoSize"), Boolean)
        Me.txtHpSIS.BackgroundImage = CType(resources.GetObject("txtHpSIS.BackgroundImage"), System.Drawing.Image)
        Me.txtHpSIS.Dock = CType(resources.GetObject("txtHpSIS.Dock"), System.Windows.Forms.DockStyle)
        Me.txtHpSIS.Enabled = CType(resources.GetObject("txtHpSIS.Enabled"), Boolean)
        Me.txtHpSIS.Font = CType(resources.GetObject("txtHpSIS.Font"), System.Drawing.Font)
        Me.txtHpSIS.ImeMode = CType(resources.GetObject("txtHpSIS.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtHpSIS.Location = CType(resources.GetObject("txtHpSIS.Location"), System.Drawing.Point)
        Me.txtHpSIS.MaxLength = CType(resources.GetObject("txtHpSIS.MaxLength"), Integer)
        Me.txtHpSIS.Multiline = CType(resources.GetObject("txtHpSIS.Multiline"), Boolean)
        Me.txtHpSIS.Name = "txtHpSIS"
        Me.txtHpSIS.PasswordChar = CType(resources.GetObject("txtHpSIS.PasswordChar"), Char)
        Me.txtHpSIS.RightToLeft = CType(resources.GetObject("txtHpSIS.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtHpSIS.ScrollBars = CType(resources.GetObject("txtHpSIS.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtHpSIS.Size = CType(resources.GetObject("txtHpSIS.Size"), System.Drawing.Size)
        Me.txtHpSIS.TabIndex = CType(resources.GetObject("txtHpSIS.TabIndex"), Integer)
        Me.txtHpSIS.Text = resources.GetString("txtHpSIS.Text")
        Me.txtHpSIS.TextAlign = CType(resources.GetObject("txtHpSIS.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtHpSIS.Visible = CType(resources.GetObject("txtHpSIS.Visible"), Boolean)
        Me.txtHpSIS.WordWrap = CType(resources.GetObject("txtHpSIS.WordWrap"), Boolean)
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
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
        Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtHpAID)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtHpAIS)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Dock = CType(resources.GetObject("GroupBox2.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox2.Enabled = CType(resources.GetObject("GroupBox2.Enabled"), Boolean)
        Me.GroupBox2.Font = CType(resources.GetObject("GroupBox2.Font"), System.Drawing.Font)
        Me.GroupBox2.ImeMode = CType(resources.GetObject("GroupBox2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox2.Location = CType(resources.GetObject("GroupBox2.Location"), System.Drawing.Point)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = CType(resources.GetObject("GroupBox2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox2.Size = CType(resources.GetObject("GroupBox2.Size"), System.Drawing.Size)
        Me.GroupBox2.TabIndex = CType(resources.GetObject("GroupBox2.TabIndex"), Integer)
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = resources.GetString("GroupBox2.Text")
        Me.GroupBox2.Visible = CType(resources.GetObject("GroupBox2.Visible"), Boolean)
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
        'txtHpAID
        '
        Me.txtHpAID.AccessibleDescription = resources.GetString("txtHpAID.AccessibleDescription")
        Me.txtHpAID.AccessibleName = resources.GetString("txtHpAID.AccessibleName")
        Me.txtHpAID.Anchor = CType(resources.GetObject("txtHpAID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtHpAID.AutoSize = CType(resources.GetObject("txtHpAID.AutoSize"), Boolean)
        Me.txtHpAID.BackgroundImage = CType(resources.GetObject("txtHpAID.BackgroundImage"), System.Drawing.Image)
        Me.txtHpAID.Dock = CType(resources.GetObject("txtHpAID.Dock"), System.Windows.Forms.DockStyle)
        Me.txtHpAID.Enabled = CType(resources.GetObject("txtHpAID.Enabled"), Boolean)
        Me.txtHpAID.Font = CType(resources.GetObject("txtHpAID.Font"), System.Drawing.Font)
        Me.txtHpAID.ImeMode = CType(resources.GetObject("txtHpAID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtHpAID.Location = CType(resources.GetObject("txtHpAID.Location"), System.Drawing.Point)
        Me.txtHpAID.MaxLength = CType(resources.GetObject("txtHpAID.MaxLength"), Integer)
        Me.txtHpAID.Multiline = CType(resources.GetObject("txtHpAID.Multiline"), Boolean)
        Me.txtHpAID.Name = "txtHpAID"
        Me.txtHpAID.PasswordChar = CType(resources.GetObject("txtHpAID.PasswordChar"), Char)
        Me.txtHpAID.RightToLeft = CType(resources.GetObject("txtHpAID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtHpAID.ScrollBars = CType(resources.GetObject("txtHpAID.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtHpAID.Size = CType(resources.GetObject("txtHpAID.Size"), System.Drawing.Size)
        Me.txtHpAID.TabIndex = CType(resources.GetObject("txtHpAID.TabIndex"), Integer)
        Me.txtHpAID.Text = resources.GetString("txtHpAID.Text")
        Me.txtHpAID.TextAlign = CType(resources.GetObject("txtHpAID.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtHpAID.Visible = CType(resources.GetObject("txtHpAID.Visible"), Boolean)
        Me.txtHpAID.WordWrap = CType(resources.GetObject("txtHpAID.WordWrap"), Boolean)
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
        'txtHpAIS
        '
        Me.txtHpAIS.AccessibleDescription = resources.GetString("txtHpAIS.AccessibleDescription")
        Me.txtHpAIS.AccessibleName = resources.GetString("txtHpAIS.AccessibleName")
        Me.txtHpAIS.Anchor = CType(resources.GetObject("txtHpAIS.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtHpAIS.AutoSize = CType(resources.GetObject("txtHpAIS.AutoSize"), Boolean)
        Me.txtHpAIS.BackgroundImage = CType(resources.GetObject("txtHpAIS.BackgroundImage"), System.Drawing.Image)
        Me.txtHpAIS.Dock = CType(resources.GetObject("txtHpAIS.Dock"), System.Windows.Forms.DockStyle)
        Me.txtHpAIS.Enabled = CType(resources.GetObject("txtHpAIS.Enabled"), Boolean)
        Me.txtHpAIS.Font = CType(resources.GetObject("txtHpAIS.Font"), System.Drawing.Font)
        Me.txtHpAIS.ImeMode = CType(resources.GetObject("txtHpAIS.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtHpAIS.Location = CType(resources.GetObject("txtHpAIS.Location"), System.Drawing.Point)
        Me.txtHpAIS.MaxLength = CType(resources.GetObject("txtHpAIS.MaxLength"), Integer)
        Me.txtHpAIS.Multiline = CType(resources.GetObject("txtHpAIS.Multiline"), Boolean)
        Me.txtHpAIS.Name = "txtHpAIS"
        Me.txtHpAIS.PasswordChar = CType(resources.GetObject("txtHpAIS.PasswordChar"), Char)
        Me.txtHpAIS.RightToLeft = CType(resources.GetObject("txtHpAIS.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtHpAIS.ScrollBars = CType(resources.GetObject("txtHpAIS.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtHpAIS.Size = CType(resources.GetObject("txtHpAIS.Size"), System.Drawing.Size)
        Me.txtHpAIS.TabIndex = CType(resources.GetObject("txtHpAIS.TabIndex"), Integer)
        Me.txtHpAIS.Text = resources.GetString("txtHpAIS.Text")
        Me.txtHpAIS.TextAlign = CType(resources.GetObject("txtHpAIS.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtHpAIS.Visible = CType(resources.GetObject("txtHpAIS.Visible"), Boolean)
        Me.txtHpAIS.WordWrap = CType(resources.GetObject("txtHpAIS.WordWrap"), Boolean)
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
        'grpBox3
        '
        Me.grpBox3.AccessibleDescription = resources.GetString("grpBox3.AccessibleDescription")
        Me.grpBox3.AccessibleName = resources.GetString("grpBox3.AccessibleName")
        Me.grpBox3.Anchor = CType(resources.GetObject("grpBox3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBox3.BackgroundImage = CType(resources.GetObject("grpBox3.BackgroundImage"), System.Drawing.Image)
        Me.grpBox3.Controls.Add(Me.Label4)
        Me.grpBox3.Controls.Add(Me.cmbModeSelect)
        Me.grpBox3.Dock = CType(resources.GetObject("grpBox3.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBox3.Enabled = CType(resources.GetObject("grpBox3.Enabled"), Boolean)
        Me.grpBox3.Font = CType(resources.GetObject("grpBox3.Font"), System.Drawing.Font)
        Me.grpBox3.ImeMode = CType(resources.GetObject("grpBox3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBox3.Location = CType(resources.GetObject("grpBox3.Location"), System.Drawing.Point)
        Me.grpBox3.Name = "grpBox3"
        Me.grpBox3.RightToLeft = CType(resources.GetObject("grpBox3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBox3.Size = CType(resources.GetObject("grpBox3.Size"), System.Drawing.Size)
        Me.grpBox3.TabIndex = CType(resources.GetObject("grpBox3.TabIndex"), Integer)
        Me.grpBox3.TabStop = False
        Me.grpBox3.Text = resources.GetString("grpBox3.Text")
        Me.grpBox3.Visible = CType(resources.GetObject("grpBox3.Visible"), Boolean)
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = resources.GetString("Label4.AccessibleDescription")
        Me.Label4.AccessibleName = resources.GetString("Label4.AccessibleName")
        Me.Label4.Anchor = CType(resources.GetObject("Label4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = CType(resources.GetObject("Label4.AutoSize"), Boolean)
        Me.Label4.Dock = CType(resources.GetObject("Label4.Dock"), System.Windows.Forms.DockStyle)
        Me.Label4.Enabled = CType(resources.GetObject("Label4.Enabled"), Boolean)
        Me.Label4.Font = CType(resources.GetObject("Label4.Font"), System.Drawing.Font)
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = CType(resources.GetObject("Label4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label4.ImageIndex = CType(resources.GetObject("Label4.ImageIndex"), Integer)
        Me.Label4.ImeMode = CType(resources.GetObject("Label4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.Point)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = CType(resources.GetObject("Label4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label4.Size = CType(resources.GetObject("Label4.Size"), System.Drawing.Size)
        Me.Label4.TabIndex = CType(resources.GetObject("Label4.TabIndex"), Integer)
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = CType(resources.GetObject("Label4.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label4.Visible = CType(resources.GetObject("Label4.Visible"), Boolean)
        '
        'cmbModeSelect
        '
        Me.cmbModeSelect.AccessibleDescription = resources.GetString("cmbModeSelect.AccessibleDescription")
        Me.cmbModeSelect.AccessibleName = resources.GetString("cmbModeSelect.AccessibleName")
        Me.cmbModeSelect.Anchor = CType(resources.GetObject("cmbModeSelect.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbModeSelect.BackgroundImage = CType(resources.GetObject("cmbModeSelect.BackgroundImage"), System.Drawing.Image)
        Me.cmbModeSelect.Dock = CType(resources.GetObject("cmbModeSelect.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbModeSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModeSelect.Enabled = CType(resources.GetObject("cmbModeSelect.Enabled"), Boolean)
        Me.cmbModeSelect.Font = CType(resources.GetObject("cmbModeSelect.Font"), System.Drawing.Font)
        Me.cmbModeSelect.ImeMode = CType(resources.GetObject("cmbModeSelect.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbModeSelect.IntegralHeight = CType(resources.GetObject("cmbModeSelect.IntegralHeight"), Boolean)
        Me.cmbModeSelect.ItemHeight = CType(resources.GetObject("cmbModeSelect.ItemHeight"), Integer)
        Me.cmbModeSelect.Items.AddRange(New Object() {resources.GetString("cmbModeSelect.Items"), resources.GetString("cmbModeSelect.Items1"), resources.GetString("cmbModeSelect.Items2"), resources.GetString("cmbModeSelect.Items3")})
        Me.cmbModeSelect.Location = CType(resources.GetObject("cmbModeSelect.Location"), System.Drawing.Point)
        Me.cmbModeSelect.MaxDropDownItems = CType(resources.GetObject("cmbModeSelect.MaxDropDownItems"), Integer)
        Me.cmbModeSelect.MaxLength = CType(resources.GetObject("cmbModeSelect.MaxLength"), Integer)
        Me.cmbModeSelect.Name = "cmbModeSelect"
        Me.cmbModeSelect.RightToLeft = CType(resources.GetObject("cmbModeSelect.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbModeSelect.Size = CType(resources.GetObject("cmbModeSelect.Size"), System.Drawing.Size)
        Me.cmbModeSelect.TabIndex = CType(resources.GetObject("cmbModeSelect.TabIndex"), Integer)
        Me.cmbModeSelect.Text = resources.GetString("cmbModeSelect.Text")
        Me.cmbModeSelect.Visible = CType(resources.GetObject("cmbModeSelect.Visible"), Boolean)
        '
        'grpBox1
        '
        Me.grpBox1.AccessibleDescription = resources.GetString("grpBox1.AccessibleDescription")
        Me.grpBox1.AccessibleName = resources.GetString("grpBox1.AccessibleName")
        Me.grpBox1.Anchor = CType(resources.GetObject("grpBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBox1.BackgroundImage = CType(resources.GetObject("grpBox1.BackgroundImage"), System.Drawing.Image)
        Me.grpBox1.Controls.Add(Me.cmbTmHome)
        Me.grpBox1.Controls.Add(Me.Label21)
        Me.grpBox1.Controls.Add(Me.cmbTm)
        Me.grpBox1.Controls.Add(Me.Label3)
        Me.grpBox1.Controls.Add(Me.cmbHi3)
        Me.grpBox1.Controls.Add(Me.cmbHi1)
        Me.grpBox1.Controls.Add(Me.cmbLo3)
        Me.grpBox1.Controls.Add(Me.cmbLo1)
        Me.grpBox1.Controls.Add(Me.Label1)
        Me.grpBox1.Controls.Add(Me.Label2)
        Me.grpBox1.Controls.Add(Me.lblFix2)
        Me.grpBox1.Controls.Add(Me.lblFix1)
        Me.grpBox1.Dock = CType(resources.GetObject("grpBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBox1.Enabled = CType(resources.GetObject("grpBox1.Enabled"), Boolean)
        Me.grpBox1.Font = CType(resources.GetObject("grpBox1.Font"), System.Drawing.Font)
        Me.grpBox1.ImeMode = CType(resources.GetObject("grpBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBox1.Location = CType(resources.GetObject("grpBox1.Location"), System.Drawing.Point)
        Me.grpBox1.Name = "grpBox1"
        Me.grpBox1.RightToLeft = CType(resources.GetObject("grpBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBox1.Size = CType(resources.GetObject("grpBox1.Size"), System.Drawing.Size)
        Me.grpBox1.TabIndex = CType(resources.GetObject("grpBox1.TabIndex"), Integer)
        Me.grpBox1.TabStop = False
        Me.grpBox1.Text = resources.GetString("grpBox1.Text")
        Me.grpBox1.Visible = CType(resources.GetObject("grpBox1.Visible"), Boolean)
        '
        'cmbTmHome
        '
        Me.cmbTmHome.AccessibleDescription = resources.GetString("cmbTmHome.AccessibleDescription")
        Me.cmbTmHome.AccessibleName = resources.GetString("cmbTmHome.AccessibleName")
        Me.cmbTmHome.Anchor = CType(resources.GetObject("cmbTmHome.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbTmHome.BackgroundImage = CType(resources.GetObject("cmbTmHome.BackgroundImage"), System.Drawing.Image)
        Me.cmbTmHome.Dock = CType(resources.GetObject("cmbTmHome.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbTmHome.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTmHome.Enabled = CType(resources.GetObject("cmbTmHome.Enabled"), Boolean)
        Me.cmbTmHome.Font = CType(resources.GetObject("cmbTmHome.Font"), System.Drawing.Font)
        Me.cmbTmHome.ImeMode = CType(resources.GetObject("cmbTmHome.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbTmHome.IntegralHeight = CType(resources.GetObject("cmbTmHome.IntegralHeight"), Boolean)
        Me.cmbTmHome.ItemHeight = CType(resources.GetObject("cmbTmHome.ItemHeight"), Integer)
        Me.cmbTmHome.Location = CType(resources.GetObject("cmbTmHome.Location"), System.Drawing.Point)
        Me.cmbTmHome.MaxDropDownItems = CType(resources.GetObject("cmbTmHome.MaxDropDownItems"), Integer)
        Me.cmbTmHome.MaxLength = CType(resources.GetObject("cmbTmHome.MaxLength"), Integer)
        Me.cmbTmHome.Name = "cmbTmHome"
        Me.cmbTmHome.RightToLeft = CType(resources.GetObject("cmbTmHome.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbTmHome.Size = CType(resources.GetObject("cmbTmHome.Size"), System.Drawing.Size)
        Me.cmbTmHome.TabIndex = CType(resources.GetObject("cmbTmHome.TabIndex"), Integer)
        Me.cmbTmHome.Text = resources.GetString("cmbTmHome.Text")
        Me.cmbTmHome.Visible = CType(resources.GetObject("cmbTmHome.Visible"), Boolean)
        '
        'Label21
        '
        Me.Label21.AccessibleDescription = resources.GetString("Label21.AccessibleDescription")
        Me.Label21.AccessibleName = resources.GetString("Label21.AccessibleName")
        Me.Label21.Anchor = CType(resources.GetObject("Label21.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = CType(resources.GetObject("Label21.AutoSize"), Boolean)
        Me.Label21.Dock = CType(resources.GetObject("Label21.Dock"), System.Windows.Forms.DockStyle)
        Me.Label21.Enabled = CType(resources.GetObject("Label21.Enabled"), Boolean)
        Me.Label21.Font = CType(resources.GetObject("Label21.Font"), System.Drawing.Font)
        Me.Label21.Image = CType(resources.GetObject("Label21.Image"), System.Drawing.Image)
        Me.Label21.ImageAlign = CType(resources.GetObject("Label21.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label21.ImageIndex = CType(resources.GetObject("Label21.ImageIndex"), Integer)
        Me.Label21.ImeMode = CType(resources.GetObject("Label21.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label21.Location = CType(resources.GetObject("Label21.Location"), System.Drawing.Point)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = CType(resources.GetObject("Label21.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label21.Size = CType(resources.GetObject("Label21.Size"), System.Drawing.Size)
        Me.Label21.TabIndex = CType(resources.GetObject("Label21.TabIndex"), Integer)
        Me.Label21.Text = resources.GetString("Label21.Text")
        Me.Label21.TextAlign = CType(resources.GetObject("Label21.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label21.Visible = CType(resources.GetObject("Label21.Visible"), Boolean)
        '
        'cmbTm
        '
        Me.cmbTm.AccessibleDescription = resources.GetString("cmbTm.AccessibleDescription")
        Me.cmbTm.AccessibleName = resources.GetString("cmbTm.AccessibleName")
        Me.cmbTm.Anchor = CType(resources.GetObject("cmbTm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbTm.BackgroundImage = CType(resources.GetObject("cmbTm.BackgroundImage"), System.Drawing.Image)
        Me.cmbTm.Dock = CType(resources.GetObject("cmbTm.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbTm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTm.Enabled = CType(resources.GetObject("cmbTm.Enabled"), Boolean)
        Me.cmbTm.Font = CType(resources.GetObject("cmbTm.Font"), System.Drawing.Font)
        Me.cmbTm.ImeMode = CType(resources.GetObject("cmbTm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbTm.IntegralHeight = CType(resources.GetObject("cmbTm.IntegralHeight"), Boolean)
        Me.cmbTm.ItemHeight = CType(resources.GetObject("cmbTm.ItemHeight"), Integer)
        Me.cmbTm.Location = CType(resources.GetObject("cmbTm.Location"), System.Drawing.Point)
        Me.cmbTm.MaxDropDownItems = CType(resources.GetObject("cmbTm.MaxDropDownItems"), Integer)
        Me.cmbTm.MaxLength = CType(resources.GetObject("cmbTm.MaxLength"), Integer)
        Me.cmbTm.Name = "cmbTm"
        Me.cmbTm.RightToLeft = CType(resources.GetObject("cmbTm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbTm.Size = CType(resources.GetObject("cmbTm.Size"), System.Drawing.Size)
        Me.cmbTm.TabIndex = CType(resources.GetObject("cmbTm.TabIndex"), Integer)
        Me.cmbTm.Text = resources.GetString("cmbTm.Text")
        Me.cmbTm.Visible = CType(resources.GetObject("cmbTm.Visible"), Boolean)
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
        'cmbHi3
        '
        Me.cmbHi3.AccessibleDescription = resources.GetString("cmbHi3.AccessibleDescription")
        Me.cmbHi3.AccessibleName = resources.GetString("cmbHi3.AccessibleName")
        Me.cmbHi3.Anchor = CType(resources.GetObject("cmbHi3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbHi3.BackgroundImage = CType(resources.GetObject("cmbHi3.BackgroundImage"), System.Drawing.Image)
        Me.cmbHi3.Dock = CType(resources.GetObject("cmbHi3.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbHi3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHi3.Enabled = CType(resources.GetObject("cmbHi3.Enabled"), Boolean)
        Me.cmbHi3.Font = CType(resources.GetObject("cmbHi3.Font"), System.Drawing.Font)
        Me.cmbHi3.ImeMode = CType(resources.GetObject("cmbHi3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbHi3.IntegralHeight = CType(resources.GetObject("cmbHi3.IntegralHeight"), Boolean)
        Me.cmbHi3.ItemHeight = CType(resources.GetObject("cmbHi3.ItemHeight"), Integer)
        Me.cmbHi3.Location = CType(resources.GetObject("cmbHi3.Location"), System.Drawing.Point)
        Me.cmbHi3.MaxDropDownItems = CType(resources.GetObject("cmbHi3.MaxDropDownItems"), Integer)
        Me.cmbHi3.MaxLength = CType(resources.GetObject("cmbHi3.MaxLength"), Integer)
        Me.cmbHi3.Name = "cmbHi3"
        Me.cmbHi3.RightToLeft = CType(resources.GetObject("cmbHi3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbHi3.Size = CType(resources.GetObject("cmbHi3.Size"), System.Drawing.Size)
        Me.cmbHi3.TabIndex = CType(resources.GetObject("cmbHi3.TabIndex"), Integer)
        Me.cmbHi3.Text = resources.GetString("cmbHi3.Text")
        Me.cmbHi3.Visible = CType(resources.GetObject("cmbHi3.Visible"), Boolean)
        '
        'cmbHi1
        '
        Me.cmbHi1.AccessibleDescription = resources.GetString("cmbHi1.AccessibleDescription")
        Me.cmbHi1.AccessibleName = resources.GetString("cmbHi1.AccessibleName")
        Me.cmbHi1.Anchor = CType(resources.GetObject("cmbHi1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbHi1.BackgroundImage = CType(resources.GetObject("cmbHi1.BackgroundImage"), System.Drawing.Image)
        Me.cmbHi1.Dock = CType(resources.GetObject("cmbHi1.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbHi1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHi1.Enabled = CType(resources.GetObject("cmbHi1.Enabled"), Boolean)
        Me.cmbHi1.Font = CType(resources.GetObject("cmbHi1.Font"), System.Drawing.Font)
        Me.cmbHi1.ImeMode = CType(resources.GetObject("cmbHi1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbHi1.IntegralHeight = CType(resources.GetObject("cmbHi1.IntegralHeight"), Boolean)
        Me.cmbHi1.ItemHeight = CType(resources.GetObject("cmbHi1.ItemHeight"), Integer)
        Me.cmbHi1.Location = CType(resources.GetObject("cmbHi1.Location"), System.Drawing.Point)
        Me.cmbHi1.MaxDropDownItems = CType(resources.GetObject("cmbHi1.MaxDropDownItems"), Integer)
        Me.cmbHi1.MaxLength = CType(resources.GetObject("cmbHi1.MaxLength"), Integer)
        Me.cmbHi1.Name = "cmbHi1"
        Me.cmbHi1.RightToLeft = CType(resources.GetObject("cmbHi1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbHi1.Size = CType(resources.GetObject("cmbHi1.Size"), System.Drawing.Size)
        Me.cmbHi1.TabIndex = CType(resources.GetObject("cmbHi1.TabIndex"), Integer)
        Me.cmbHi1.Text = resources.GetString("cmbHi1.Text")
        Me.cmbHi1.Visible = CType(resources.GetObject("cmbHi1.Visible"), Boolean)
        '
        'cmbLo3
        '
        Me.cmbLo3.AccessibleDescription = resources.GetString("cmbLo3.AccessibleDescription")
        Me.cmbLo3.AccessibleName = resources.GetString("cmbLo3.AccessibleName")
        Me.cmbLo3.Anchor = CType(resources.GetObject("cmbLo3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbLo3.BackgroundImage = CType(resources.GetObject("cmbLo3.BackgroundImage"), System.Drawing.Image)
        Me.cmbLo3.Dock = CType(resources.GetObject("cmbLo3.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbLo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLo3.Enabled = CType(resources.GetObject("cmbLo3.Enabled"), Boolean)
        Me.cmbLo3.Font = CType(resources.GetObject("cmbLo3.Font"), System.Drawing.Font)
        Me.cmbLo3.ImeMode = CType(resources.GetObject("cmbLo3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbLo3.IntegralHeight = CType(resources.GetObject("cmbLo3.IntegralHeight"), Boolean)
        Me.cmbLo3.ItemHeight = CType(resources.GetObject("cmbLo3.ItemHeight"), Integer)
        Me.cmbLo3.Location = CType(resources.GetObject("cmbLo3.Location"), System.Drawing.Point)
        Me.cmbLo3.MaxDropDownItems = CType(resources.GetObject("cmbLo3.MaxDropDownItems"), Integer)
        Me.cmbLo3.MaxLength = CType(resources.GetObject("cmbLo3.MaxLength"), Integer)
        Me.cmbLo3.Name = "cmbLo3"
        Me.cmbLo3.RightToLeft = CType(resources.GetObject("cmbLo3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbLo3.Size = CType(resources.GetObject("cmbLo3.Size"), System.Drawing.Size)
        Me.cmbLo3.TabIndex = CType(resources.GetObject("cmbLo3.TabIndex"), Integer)
        Me.cmbLo3.Text = resources.GetString("cmbLo3.Text")
        Me.cmbLo3.Visible = CType(resources.GetObject("cmbLo3.Visible"), Boolean)
        '
        'cmbLo1
        '
        Me.cmbLo1.AccessibleDescription = resources.GetString("cmbLo1.AccessibleDescription")
        Me.cmbLo1.AccessibleName = resources.GetString("cmbLo1.AccessibleName")
        Me.cmbLo1.Anchor = CType(resources.GetObject("cmbLo1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbLo1.BackgroundImage = CType(resources.GetObject("cmbLo1.BackgroundImage"), System.Drawing.Image)
        Me.cmbLo1.Dock = CType(resources.GetObject("cmbLo1.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbLo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLo1.Enabled = CType(resources.GetObject("cmbLo1.Enabled"), Boolean)
        Me.cmbLo1.Font = CType(resources.GetObject("cmbLo1.Font"), System.Drawing.Font)
        Me.cmbLo1.ImeMode = CType(resources.GetObject("cmbLo1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbLo1.IntegralHeight = CType(resources.GetObject("cmbLo1.IntegralHeight"), Boolean)
        Me.cmbLo1.ItemHeight = CType(resources.GetObject("cmbLo1.ItemHeight"), Integer)
        Me.cmbLo1.Location = CType(resources.GetObject("cmbLo1.Location"), System.Drawing.Point)
        Me.cmbLo1.MaxDropDownItems = CType(resources.GetObject("cmbLo1.MaxDropDownItems"), Integer)
        Me.cmbLo1.MaxLength = CType(resources.GetObject("cmbLo1.MaxLength"), Integer)
        Me.cmbLo1.Name = "cmbLo1"
        Me.cmbLo1.RightToLeft = CType(resources.GetObject("cmbLo1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbLo1.Size = CType(resources.GetObject("cmbLo1.Size"), System.Drawing.Size)
        Me.cmbLo1.TabIndex = CType(resources.GetObject("cmbLo1.TabIndex"), Integer)
        Me.cmbLo1.Text = resources.GetString("cmbLo1.Text")
        Me.cmbLo1.Visible = CType(resources.GetObject("cmbLo1.Visible"), Boolean)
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
        'Label2
        '
        Me.Label2.AccessibleDescription = resources.GetString("Label2.AccessibleDescription")
        Me.Label2.AccessibleName = resources.GetString("Label2.AccessibleName")
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.Dock = CType(resources.GetObject("Label2.Dock"), System.Windows.Forms.DockStyle)
        Me.Label2.Enabled = CType(resources.GetObject("Label2.Enabled"), Boolean)
        Me.Label2.Font = CType(resources.GetObject("Label2.Font"), System.Drawing.Font)
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = CType(resources.GetObject("Label2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label2.ImageIndex = CType(resources.GetObject("Label2.ImageIndex"), Integer)
        Me.Label2.ImeMode = CType(resources.GetObject("Label2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.Point)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = CType(resources.GetObject("Label2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label2.Size = CType(resources.GetObject("Label2.Size"), System.Drawing.Size)
        Me.Label2.TabIndex = CType(resources.GetObject("Label2.TabIndex"), Integer)
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = CType(resources.GetObject("Label2.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label2.Visible = CType(resources.GetObject("Label2.Visible"), Boolean)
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
        'frmGraphStdVal
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.grpBox1)
        Me.Controls.Add(Me.grpBox4)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnEntry)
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
        Me.Name = "frmGraphStdVal"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.grpBox4.ResumeLayout(False)
        Me.grpBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.grpBox5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.grpBox3.ResumeLayout(False)
        Me.grpBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
