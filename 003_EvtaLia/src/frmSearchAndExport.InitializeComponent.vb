Imports ControlDB.ConnectDB
Imports ControlDB.SystemDB
Imports ControlDB.FormSearchLoad
Imports ControlDB.FormLockUnlock
Imports ControlDB.FormLockUnlockLoad
Imports CommABPM
Imports FarPoint.Win

Partial Public Class frmSearchAndExport
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSearchAndExport))
        Me.grpMain = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbGroupName = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtNameFirst = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtNameLast = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdbDate2 = New System.Windows.Forms.RadioButton
        Me.rdbDate1 = New System.Windows.Forms.RadioButton
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker
        Me.dtpStart = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtKarte = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.vasDisp2 = New FarPoint.Win.Spread.FpSpread
        Me.vasDisp2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnExport = New System.Windows.Forms.Button
        Me.cmbGroupID = New System.Windows.Forms.ComboBox
        Me.grpBox1 = New System.Windows.Forms.GroupBox
        Me.rdbSel2 = New System.Windows.Forms.RadioButton
        Me.rdbSel1 = New System.Windows.Forms.RadioButton
        Me.grpBox2 = New System.Windows.Forms.GroupBox
        Me.rdbFormat2 = New System.Windows.Forms.RadioButton
        Me.rdbFormat1 = New System.Windows.Forms.RadioButton
        Me.grpMain.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.vasDisp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vasDisp2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBox1.SuspendLayout()
        Me.grpBox2.SuspendLayout()
        Me.SuspendLayout()
        'grpMain
        Me.grpMain.AccessibleDescription = resources.GetString("grpMain.AccessibleDescription")
        Me.grpMain.AccessibleName = resources.GetString("grpMain.AccessibleName")
        Me.grpMain.Anchor = CType(resources.GetObject("grpMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpMain.BackgroundImage = CType(resources.GetObject("grpMain.BackgroundImage"), System.Drawing.Image)
        Me.grpMain.Controls.Add(Me.Label5)
        Me.grpMain.Controls.Add(Me.cmbGroupName)
        Me.grpMain.Controls.Add(Me.Label9)
        Me.grpMain.Controls.Add(Me.txtNameFirst)
        Me.grpMain.Controls.Add(Me.Label8)
        Me.grpMain.Controls.Add(Me.txtNameLast)
        Me.grpMain.Controls.Add(Me.btnSearch)
        Me.grpMain.Controls.Add(Me.GroupBox1)
        Me.grpMain.Controls.Add(Me.Label1)
        Me.grpMain.Controls.Add(Me.txtKarte)
        Me.grpMain.Controls.Add(Me.Label2)
        Me.grpMain.Controls.Add(Me.vasDisp2)
        Me.grpMain.Dock = CType(resources.GetObject("grpMain.Dock"), System.Windows.Forms.DockStyle)
        Me.grpMain.Enabled = CType(resources.GetObject("grpMain.Enabled"), Boolean)
        Me.grpMain.Font = CType(resources.GetObject("grpMain.Font"), System.Drawing.Font)
        Me.grpMain.ImeMode = CType(resources.GetObject("grpMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpMain.Location = CType(resources.GetObject("grpMain.Location"), System.Drawing.Point)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.RightToLeft = CType(resources.GetObject("grpMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpMain.Size = CType(resources.GetObject("grpMain.Size"), System.Drawing.Size)
        Me.grpMain.TabIndex = CType(resources.GetObject("grpMain.TabIndex"), Integer)
        Me.grpMain.TabStop = False
        Me.grpMain.Text = resources.GetString("grpMain.Text")
        Me.grpMain.Visible = CType(resources.GetObject("grpMain.Visible"), Boolean)
        'Label5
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
        'cmbGroupName
        Me.cmbGroupName.AccessibleDescription = resources.GetString("cmbGroupName.AccessibleDescription")
        Me.cmbGroupName.AccessibleName = resources.GetString("cmbGroupName.AccessibleName")
        Me.cmbGroupName.Anchor = CType(resources.GetObject("cmbGroupName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbGroupName.BackgroundImage = CType(resources.GetObject("cmbGroupName.BackgroundImage"), System.Drawing.Image)
        Me.cmbGroupName.Dock = CType(resources.GetObject("cmbGroupName.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbGroupName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroupName.Enabled = CType(resources.GetObject("cmbGroupName.Enabled"), Boolean)
        Me.cmbGroupName.Font = CType(resources.GetObject("cmbGroupName.Font"), System.Drawing.Font)
        Me.cmbGroupName.ImeMode = CType(resources.GetObject("cmbGroupName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbGroupName.IntegralHeight = CType(resources.GetObject("cmbGroupName.IntegralHeight"), Boolean)
        Me.cmbGroupName.ItemHeight = CType(resources.GetObject("cmbGroupName.ItemHeight"), Integer)
        Me.cmbGroupName.Location = CType(resources.GetObject("cmbGroupName.Location"), System.Drawing.Point)
        Me.cmbGroupName.MaxDropDownItems = CType(resources.GetObject("cmbGroupName.MaxDropDownItems"), Integer)
        Me.cmbGroupName.MaxLength = CType(resources.GetObject("cmbGroupName.MaxLength"), Integer)
        Me.cmbGroupName.Name = "cmbGroupName"
        Me.cmbGroupName.RightToLeft = CType(resources.GetObject("cmbGroupName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbGroupName.Size = CType(resources.GetObject("cmbGroupName.Size"), System.Drawing.Size)
        Me.cmbGroupName.TabIndex = CType(resources.GetObject("cmbGroupName.TabIndex"), Integer)
        Me.cmbGroupName.Text = resources.GetString("cmbGroupName.Text")
        Me.cmbGroupName.Visible = CType(resources.GetObject("cmbGroupName.Visible"), Boolean)
        'Label9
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
        'txtNameFirst
        Me.txtNameFirst.AccessibleDescription = resources.GetString("txtNameFirst.AccessibleDescription")
        Me.txtNameFirst.AccessibleName = resources.GetString("txtNameFirst.AccessibleName")
        Me.txtNameFirst.Anchor = CType(resources.GetObject("txtNameFirst.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtNameFirst.AutoSize = CType(resources.GetObject("txtNameFirst.AutoSize"), Boolean)
        Me.txtNameFirst.BackgroundImage = CType(resources.GetObject("txtNameFirst.BackgroundImage"), System.Drawing.Image)
        Me.txtNameFirst.Dock = CType(resources.GetObject("txtNameFirst.Dock"), System.Windows.Forms.DockStyle)
        Me.txtNameFirst.Enabled = CType(resources.GetObject("txtNameFirst.Enabled"), Boolean)
        Me.txtNameFirst.Font = CType(resources.GetObject("txtNameFirst.Font"), System.Drawing.Font)
        Me.txtNameFirst.ImeMode = CType(resources.GetObject("txtNameFirst.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtNameFirst.Location = CType(resources.GetObject("txtNameFirst.Location"), System.Drawing.Point)
        Me.txtNameFirst.MaxLength = CType(resources.GetObject("txtNameFirst.MaxLength"), Integer)
        Me.txtNameFirst.Multiline = CType(resources.GetObject("txtNameFirst.Multiline"), Boolean)
        Me.txtNameFirst.Name = "txtNameFirst"
        Me.txtNameFirst.PasswordChar = CType(resources.GetObject("txtNameFirst.PasswordChar"), Char)
        Me.txtNameFirst.RightToLeft = CType(resources.GetObject("txtNameFirst.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtNameFirst.ScrollBars = CType(resources.GetObject("txtNameFirst.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtNameFirst.Size = CType(resources.GetObject("txtNameFirst.Size"), System.Drawing.Size)
        Me.txtNameFirst.TabIndex = CType(resources.GetObject("txtNameFirst.TabIndex"), Integer)
        Me.txtNameFirst.Text = resources.GetString("txtNameFirst.Text")
        Me.txtNameFirst.TextAlign = CType(resources.GetObject("txtNameFirst.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtNameFirst.Visible = CType(resources.GetObject("txtNameFirst.Visible"), Boolean)
        Me.txtNameFirst.WordWrap = CType(resources.GetObject("txtNameFirst.WordWrap"), Boolean)
        'Label8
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
        'txtNameLast
        Me.txtNameLast.AccessibleDescription = resources.GetString("txtNameLast.AccessibleDescription")
        Me.txtNameLast.AccessibleName = resources.GetString("txtNameLast.AccessibleName")
        Me.txtNameLast.Anchor = CType(resources.GetObject("txtNameLast.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtNameLast.AutoSize = CType(resources.GetObject("txtNameLast.AutoSize"), Boolean)
        Me.txtNameLast.BackgroundImage = CType(resources.GetObject("txtNameLast.BackgroundImage"), System.Drawing.Image)
        Me.txtNameLast.Dock = CType(resources.GetObject("txtNameLast.Dock"), System.Windows.Forms.DockStyle)
        Me.txtNameLast.Enabled = CType(resources.GetObject("txtNameLast.Enabled"), Boolean)
        Me.txtNameLast.Font = CType(resources.GetObject("txtNameLast.Font"), System.Drawing.Font)
        Me.txtNameLast.ImeMode = CType(resources.GetObject("txtNameLast.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtNameLast.Location = CType(resources.GetObject("txtNameLast.Location"), System.Drawing.Point)
        Me.txtNameLast.MaxLength = CType(resources.GetObject("txtNameLast.MaxLength"), Integer)
        Me.txtNameLast.Multiline = CType(resources.GetObject("txtNameLast.Multiline"), Boolean)
        Me.txtNameLast.Name = "txtNameLast"
        Me.txtNameLast.PasswordChar = CType(resources.GetObject("txtNameLast.PasswordChar"), Char)
        Me.txtNameLast.RightToLeft = CType(resources.GetObject("txtNameLast.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtNameLast.ScrollBars = CType(resources.GetObject("txtNameLast.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtNameLast.Size = CType(resources.GetObject("txtNameLast.Size"), System.Drawing.Size)
        Me.txtNameLast.TabIndex = CType(resources.GetObject("txtNameLast.TabIndex"), Integer)
        Me.txtNameLast.Text = resources.GetString("txtNameLast.Text")
        Me.txtNameLast.TextAlign = CType(resources.GetObject("txtNameLast.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtNameLast.Visible = CType(resources.GetObject("txtNameLast.Visible"), Boolean)
        Me.txtNameLast.WordWrap = CType(resources.GetObject("txtNameLast.WordWrap"), Boolean)
        'btnSearch
        Me.btnSearch.AccessibleDescription = resources.GetString("btnSearch.AccessibleDescription")
        Me.btnSearch.AccessibleName = resources.GetString("btnSearch.AccessibleName")
        Me.btnSearch.Anchor = CType(resources.GetObject("btnSearch.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.BackgroundImage = CType(resources.GetObject("btnSearch.BackgroundImage"), System.Drawing.Image)
        Me.btnSearch.Dock = CType(resources.GetObject("btnSearch.Dock"), System.Windows.Forms.DockStyle)
        Me.btnSearch.Enabled = CType(resources.GetObject("btnSearch.Enabled"), Boolean)
        Me.btnSearch.FlatStyle = CType(resources.GetObject("btnSearch.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnSearch.Font = CType(resources.GetObject("btnSearch.Font"), System.Drawing.Font)
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.ImageAlign = CType(resources.GetObject("btnSearch.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnSearch.ImageIndex = CType(resources.GetObject("btnSearch.ImageIndex"), Integer)
        Me.btnSearch.ImeMode = CType(resources.GetObject("btnSearch.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnSearch.Location = CType(resources.GetObject("btnSearch.Location"), System.Drawing.Point)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.RightToLeft = CType(resources.GetObject("btnSearch.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnSearch.Size = CType(resources.GetObject("btnSearch.Size"), System.Drawing.Size)
        Me.btnSearch.TabIndex = CType(resources.GetObject("btnSearch.TabIndex"), Integer)
        Me.btnSearch.Text = resources.GetString("btnSearch.Text")
        Me.btnSearch.TextAlign = CType(resources.GetObject("btnSearch.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnSearch.Visible = CType(resources.GetObject("btnSearch.Visible"), Boolean)
        'GroupBox1
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.rdbDate2)
        Me.GroupBox1.Controls.Add(Me.rdbDate1)
        Me.GroupBox1.Controls.Add(Me.dtpEnd)
        Me.GroupBox1.Controls.Add(Me.dtpStart)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Dock = CType(resources.GetObject("GroupBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox1.Enabled = CType(resources.GetObject("GroupBox1.Enabled"), Boolean)
        Me.GroupBox1.Font = CType(resources.GetObject("GroupBox1.Font"), System.Drawing.Font)
        Me.GroupBox1.ImeMode = CType(resources.GetObject("GroupBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox1.Location = CType(resources.GetObject("GroupBox1.Location"), System.Drawing.Point)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = CType(resources.GetObject("GroupBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox1.Size = CType(resources.GetObject("GroupBox1.Size"), System.Drawing.Size)
        Me.GroupBox1.TabIndex = CType(resources.GetObject("GroupBox1.TabIndex"), Integer)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = resources.GetString("GroupBox1.Text")
        Me.GroupBox1.Visible = CType(resources.GetObject("GroupBox1.Visible"), Boolean)
        'rdbDate2
        Me.rdbDate2.AccessibleDescription = resources.GetString("rdbDate2.AccessibleDescription")
        Me.rdbDate2.AccessibleName = resources.GetString("rdbDate2.AccessibleName")
        Me.rdbDate2.Anchor = CType(resources.GetObject("rdbDate2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdbDate2.Appearance = CType(resources.GetObject("rdbDate2.Appearance"), System.Windows.Forms.Appearance)
        Me.rdbDate2.BackgroundImage = CType(resources.GetObject("rdbDate2.BackgroundImage"), System.Drawing.Image)
        Me.rdbDate2.CheckAlign = CType(resources.GetObject("rdbDate2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdbDate2.Dock = CType(resources.GetObject("rdbDate2.Dock"), System.Windows.Forms.DockStyle)
        Me.rdbDate2.Enabled = CType(resources.GetObject("rdbDate2.Enabled"), Boolean)
        Me.rdbDate2.FlatStyle = CType(resources.GetObject("rdbDate2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdbDate2.Font = CType(resources.GetObject("rdbDate2.Font"), System.Drawing.Font)
        Me.rdbDate2.Image = CType(resources.GetObject("rdbDate2.Image"), System.Drawing.Image)
        Me.rdbDate2.ImageAlign = CType(resources.GetObject("rdbDate2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdbDate2.ImageIndex = CType(resources.GetObject("rdbDate2.ImageIndex"), Integer)
        Me.rdbDate2.ImeMode = CType(resources.GetObject("rdbDate2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdbDate2.Location = CType(resources.GetObject("rdbDate2.Location"), System.Drawing.Point)
        Me.rdbDate2.Name = "rdbDate2"
        Me.rdbDate2.RightToLeft = CType(resources.GetObject("rdbDate2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdbDate2.Size = CType(resources.GetObject("rdbDate2.Size"), System.Drawing.Size)
        Me.rdbDate2.TabIndex = CType(resources.GetObject("rdbDate2.TabIndex"), Integer)
        Me.rdbDate2.Text = resources.GetString("rdbDate2.Text")
        Me.rdbDate2.TextAlign = CType(resources.GetObject("rdbDate2.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdbDate2.Visible = CType(resources.GetObject("rdbDate2.Visible"), Boolean)
        'rdbDate1
        Me.rdbDate1.AccessibleDescription = resources.GetString("rdbDate1.AccessibleDescription")
        Me.rdbDate1.AccessibleName = resources.GetString("rdbDate1.AccessibleName")
        Me.rdbDate1.Anchor = CType(resources.GetObject("rdbDate1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdbDate1.Appearance = CType(resources.GetObject("rdbDate1.Appearance"), System.Windows.Forms.Appearance)
        Me.rdbDate1.BackgroundImage = CType(resources.GetObject("rdbDate1.BackgroundImage"), System.Drawing.Image)
        Me.rdbDate1.CheckAlign = CType(resources.GetObject("rdbDate1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdbDate1.Checked = True
        Me.rdbDate1.Dock = CType(resources.GetObject("rdbDate1.Dock"), System.Windows.Forms.DockStyle)
        Me.rdbDate1.Enabled = CType(resources.GetObject("rdbDate1.Enabled"), Boolean)
        Me.rdbDate1.FlatStyle = CType(resources.GetObject("rdbDate1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdbDate1.Font = CType(resources.GetObject("rdbDate1.Font"), System.Drawing.Font)
        Me.rdbDate1.Image = CType(resources.GetObject("rdbDate1.Image"), System.Drawing.Image)
        Me.rdbDate1.ImageAlign = CType(resources.GetObject("rdbDate1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdbDate1.ImageIndex = CType(resources.GetObject("rdbDate1.ImageIndex"), Integer)
        Me.rdbDate1.ImeMode = CType(resources.GetObject("rdbDate1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdbDate1.Location = CType(resources.GetObject("rdbDate1.Location"), System.Drawing.Point)
        Me.rdbDate1.Name = "rdbDate1"
        Me.rdbDate1.RightToLeft = CType(resources.GetObject("rdbDate1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdbDate1.Size = CType(resources.GetObject("rdbDate1.Size"), System.Drawing.Size)
        Me.rdbDate1.TabIndex = CType(resources.GetObject("rdbDate1.TabIndex"), Integer)
        Me.rdbDate1.TabStop = True
        Me.rdbDate1.Text = resources.GetString("rdbDate1.Text")
        Me.rdbDate1.TextAlign = CType(resources.GetObject("rdbDate1.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdbDate1.Visible = CType(resources.GetObject("rdbDate1.Visible"), Boolean)
        'dtpEnd
        Me.dtpEnd.AccessibleDescription = resources.GetString("dtpEnd.AccessibleDescription")
        Me.dtpEnd.AccessibleName = resources.GetString("dtpEnd.AccessibleName")
        Me.dtpEnd.Anchor = CType(resources.GetObject("dtpEnd.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpEnd.BackgroundImage = CType(resources.GetObject("dtpEnd.BackgroundImage"), System.Drawing.Image)
        Me.dtpEnd.CalendarFont = CType(resources.GetObject("dtpEnd.CalendarFont"), System.Drawing.Font)
        Me.dtpEnd.Dock = CType(resources.GetObject("dtpEnd.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpEnd.DropDownAlign = CType(resources.GetObject("dtpEnd.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpEnd.Enabled = CType(resources.GetObject("dtpEnd.Enabled"), Boolean)
        Me.dtpEnd.Font = CType(resources.GetObject("dtpEnd.Font"), System.Drawing.Font)
        Me.dtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpEnd.ImeMode = CType(resources.GetObject("dtpEnd.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpEnd.Location = CType(resources.GetObject("dtpEnd.Location"), System.Drawing.Point)
        Me.dtpEnd.Name = "dtpEnd"
        Me.dtpEnd.RightToLeft = CType(resources.GetObject("dtpEnd.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpEnd.Size = CType(resources.GetObject("dtpEnd.Size"), System.Drawing.Size)
        Me.dtpEnd.TabIndex = CType(resources.GetObject("dtpEnd.TabIndex"), Integer)
        Me.dtpEnd.Visible = CType(resources.GetObject("dtpEnd.Visible"), Boolean)
        'dtpStart
        Me.dtpStart.AccessibleDescription = resources.GetString("dtpStart.AccessibleDescription")
        Me.dtpStart.AccessibleName = resources.GetString("dtpStart.AccessibleName")
        Me.dtpStart.Anchor = CType(resources.GetObject("dtpStart.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpStart.BackgroundImage = CType(resources.GetObject("dtpStart.BackgroundImage"), System.Drawing.Image)
        Me.dtpStart.CalendarFont = CType(resources.GetObject("dtpStart.CalendarFont"), System.Drawing.Font)
        Me.dtpStart.Dock = CType(resources.GetObject("dtpStart.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpStart.DropDownAlign = CType(resources.GetObject("dtpStart.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpStart.Enabled = CType(resources.GetObject("dtpStart.Enabled"), Boolean)
        Me.dtpStart.Font = CType(resources.GetObject("dtpStart.Font"), System.Drawing.Font)
        Me.dtpStart.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpStart.ImeMode = CType(resources.GetObject("dtpStart.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpStart.Location = CType(resources.GetObject("dtpStart.Location"), System.Drawing.Point)
        Me.dtpStart.Name = "dtpStart"
        Me.dtpStart.RightToLeft = CType(resources.GetObject("dtpStart.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpStart.Size = CType(resources.GetObject("dtpStart.Size"), System.Drawing.Size)
        Me.dtpStart.TabIndex = CType(resources.GetObject("dtpStart.TabIndex"), Integer)
        Me.dtpStart.Visible = CType(resources.GetObject("dtpStart.Visible"), Boolean)
        'Label4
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
        'Label3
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
        'Label1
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
        'txtKarte
        Me.txtKarte.AccessibleDescription = resources.GetString("txtKarte.AccessibleDescription")
        Me.txtKarte.AccessibleName = resources.GetString("txtKarte.AccessibleName")
        Me.txtKarte.Anchor = CType(resources.GetObject("txtKarte.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtKarte.AutoSize = CType(resources.GetObject("txtKarte.AutoSize"), Boolean)
        Me.txtKarte.BackgroundImage = CType(resources.GetObject("txtKarte.BackgroundImage"), System.Drawing.Image)
        Me.txtKarte.Dock = CType(resources.GetObject("txtKarte.Dock"), System.Windows.Forms.DockStyle)
        Me.txtKarte.Enabled = CType(resources.GetObject("txtKarte.Enabled"), Boolean)
        Me.txtKarte.Font = CType(resources.GetObject("txtKarte.Font"), System.Drawing.Font)
        Me.txtKarte.ImeMode = CType(resources.GetObject("txtKarte.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtKarte.Location = CType(resources.GetObject("txtKarte.Location"), System.Drawing.Point)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
    End Sub

#End Region

End Class
