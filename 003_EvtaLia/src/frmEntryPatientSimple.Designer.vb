<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntryPatientSimple
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dtpBirth As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFix14 As System.Windows.Forms.Label
    Friend WithEvents lblFix13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblFix3 As System.Windows.Forms.Label
    Friend WithEvents lblFix2 As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtKarte As System.Windows.Forms.TextBox
    Friend WithEvents btnEntry As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents cmbSex As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEntryPatientSimple))
        Me.dtpBirth = New System.Windows.Forms.DateTimePicker
        Me.lblFix14 = New System.Windows.Forms.Label
        Me.lblFix13 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblFix3 = New System.Windows.Forms.Label
        Me.lblFix2 = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.txtKarte = New System.Windows.Forms.TextBox
        Me.btnEntry = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.cmbSex = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'dtpBirth
        '
        Me.dtpBirth.AccessibleDescription = resources.GetString("dtpBirth.AccessibleDescription")
        Me.dtpBirth.AccessibleName = resources.GetString("dtpBirth.AccessibleName")
        Me.dtpBirth.Anchor = CType(resources.GetObject("dtpBirth.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpBirth.BackgroundImage = CType(resources.GetObject("dtpBirth.BackgroundImage"), System.Drawing.Image)
        Me.dtpBirth.CalendarFont = CType(resources.GetObject("dtpBirth.CalendarFont"), System.Drawing.Font)
        Me.dtpBirth.CustomFormat = ""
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
        'lblFix14
        '
        Me.lblFix14.AccessibleDescription = resources.GetString("lblFix14.AccessibleDescription")
        Me.lblFix14.AccessibleName = resources.GetString("lblFix14.AccessibleName")
        Me.lblFix14.Anchor = CType(resources.GetObject("lblFix14.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix14.AutoSize = CType(resources.GetObject("lblFix14.AutoSize"), Boolean)
        Me.lblFix14.Dock = CType(resources.GetObject("lblFix14.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix14.Enabled = CType(resources.GetObject("lblFix14.Enabled"), Boolean)
        Me.lblFix14.Font = CType(resources.GetObject("lblFix14.Font"), System.Drawing.Font)
        Me.lblFix14.Image = CType(resources.GetObject("lblFix14.Image"), System.Drawing.Image)
        Me.lblFix14.ImageAlign = CType(resources.GetObject("lblFix14.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix14.ImageIndex = CType(resources.GetObject("lblFix14.ImageIndex"), Integer)
        Me.lblFix14.ImeMode = CType(resources.GetObject("lblFix14.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix14.Location = CType(resources.GetObject("lblFix14.Location"), System.Drawing.Point)
        Me.lblFix14.Name = "lblFix14"
        Me.lblFix14.RightToLeft = CType(resources.GetObject("lblFix14.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix14.Size = CType(resources.GetObject("lblFix14.Size"), System.Drawing.Size)
        Me.lblFix14.TabIndex = CType(resources.GetObject("lblFix14.TabIndex"), Integer)
        Me.lblFix14.Text = resources.GetString("lblFix14.Text")
        Me.lblFix14.TextAlign = CType(resources.GetObject("lblFix14.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix14.Visible = CType(resources.GetObject("lblFix14.Visible"), Boolean)
        '
        'lblFix13
        '
        Me.lblFix13.AccessibleDescription = resources.GetString("lblFix13.AccessibleDescription")
        Me.lblFix13.AccessibleName = resources.GetString("lblFix13.AccessibleName")
        Me.lblFix13.Anchor = CType(resources.GetObject("lblFix13.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix13.AutoSize = CType(resources.GetObject("lblFix13.AutoSize"), Boolean)
        Me.lblFix13.Dock = CType(resources.GetObject("lblFix13.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix13.Enabled = CType(resources.GetObject("lblFix13.Enabled"), Boolean)
        Me.lblFix13.Font = CType(resources.GetObject("lblFix13.Font"), System.Drawing.Font)
        Me.lblFix13.Image = CType(resources.GetObject("lblFix13.Image"), System.Drawing.Image)
        Me.lblFix13.ImageAlign = CType(resources.GetObject("lblFix13.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix13.ImageIndex = CType(resources.GetObject("lblFix13.ImageIndex"), Integer)
        Me.lblFix13.ImeMode = CType(resources.GetObject("lblFix13.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix13.Location = CType(resources.GetObject("lblFix13.Location"), System.Drawing.Point)
        Me.lblFix13.Name = "lblFix13"
        Me.lblFix13.RightToLeft = CType(resources.GetObject("lblFix13.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix13.Size = CType(resources.GetObject("lblFix13.Size"), System.Drawing.Size)
        Me.lblFix13.TabIndex = CType(resources.GetObject("lblFix13.TabIndex"), Integer)
        Me.lblFix13.Text = resources.GetString("lblFix13.Text")
        Me.lblFix13.TextAlign = CType(resources.GetObject("lblFix13.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix13.Visible = CType(resources.GetObject("lblFix13.Visible"), Boolean)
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
        'txtLastName
        '
        Me.txtLastName.AccessibleDescription = resources.GetString("txtLastName.AccessibleDescription")
        Me.txtLastName.AccessibleName = resources.GetString("txtLastName.AccessibleName")
        Me.txtLastName.Anchor = CType(resources.GetObject("txtLastName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtLastName.AutoSize = CType(resources.GetObject("txtLastName.AutoSize"), Boolean)
        Me.txtLastName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLastName.BackgroundImage = CType(resources.GetObject("txtLastName.BackgroundImage"), System.Drawing.Image)
        Me.txtLastName.Dock = CType(resources.GetObject("txtLastName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtLastName.Enabled = CType(resources.GetObject("txtLastName.Enabled"), Boolean)
        Me.txtLastName.Font = CType(resources.GetObject("txtLastName.Font"), System.Drawing.Font)
        Me.txtLastName.ImeMode = CType(resources.GetObject("txtLastName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtLastName.Location = CType(resources.GetObject("txtLastName.Location"), System.Drawing.Point)
        Me.txtLastName.MaxLength = CType(resources.GetObject("txtLastName.MaxLength"), Integer)
        Me.txtLastName.Multiline = CType(resources.GetObject("txtLastName.Multiline"), Boolean)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.PasswordChar = CType(resources.GetObject("txtLastName.PasswordChar"), Char)
        Me.txtLastName.RightToLeft = CType(resources.GetObject("txtLastName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtLastName.ScrollBars = CType(resources.GetObject("txtLastName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtLastName.Size = CType(resources.GetObject("txtLastName.Size"), System.Drawing.Size)
        Me.txtLastName.TabIndex = CType(resources.GetObject("txtLastName.TabIndex"), Integer)
        Me.txtLastName.Text = resources.GetString("txtLastName.Text")
        Me.txtLastName.TextAlign = CType(resources.GetObject("txtLastName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtLastName.Visible = CType(resources.GetObject("txtLastName.Visible"), Boolean)
        Me.txtLastName.WordWrap = CType(resources.GetObject("txtLastName.WordWrap"), Boolean)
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
        'txtFirstName
        '
        Me.txtFirstName.AccessibleDescription = resources.GetString("txtFirstName.AccessibleDescription")
        Me.txtFirstName.AccessibleName = resources.GetString("txtFirstName.AccessibleName")
        Me.txtFirstName.Anchor = CType(resources.GetObject("txtFirstName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtFirstName.AutoSize = CType(resources.GetObject("txtFirstName.AutoSize"), Boolean)
        Me.txtFirstName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFirstName.BackgroundImage = CType(resources.GetObject("txtFirstName.BackgroundImage"), System.Drawing.Image)
        Me.txtFirstName.Dock = CType(resources.GetObject("txtFirstName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtFirstName.Enabled = CType(resources.GetObject("txtFirstName.Enabled"), Boolean)
        Me.txtFirstName.Font = CType(resources.GetObject("txtFirstName.Font"), System.Drawing.Font)
        Me.txtFirstName.ImeMode = CType(resources.GetObject("txtFirstName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtFirstName.Location = CType(resources.GetObject("txtFirstName.Location"), System.Drawing.Point)
        Me.txtFirstName.MaxLength = CType(resources.GetObject("txtFirstName.MaxLength"), Integer)
        Me.txtFirstName.Multiline = CType(resources.GetObject("txtFirstName.Multiline"), Boolean)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.PasswordChar = CType(resources.GetObject("txtFirstName.PasswordChar"), Char)
        Me.txtFirstName.RightToLeft = CType(resources.GetObject("txtFirstName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtFirstName.ScrollBars = CType(resources.GetObject("txtFirstName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtFirstName.Size = CType(resources.GetObject("txtFirstName.Size"), System.Drawing.Size)
        Me.txtFirstName.TabIndex = CType(resources.GetObject("txtFirstName.TabIndex"), Integer)
        Me.txtFirstName.Text = resources.GetString("txtFirstName.Text")
        Me.txtFirstName.TextAlign = CType(resources.GetObject("txtFirstName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtFirstName.Visible = CType(resources.GetObject("txtFirstName.Visible"), Boolean)
        Me.txtFirstName.WordWrap = CType(resources.GetObject("txtFirstName.WordWrap"), Boolean)
        '
        'txtKarte
        '
        Me.txtKarte.AccessibleDescription = resources.GetString("txtKarte.AccessibleDescription")
        Me.txtKarte.AccessibleName = resources.GetString("txtKarte.AccessibleName")
        Me.txtKarte.Anchor = CType(resources.GetObject("txtKarte.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtKarte.AutoSize = CType(resources.GetObject("txtKarte.AutoSize"), Boolean)
        Me.txtKarte.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKarte.BackgroundImage = CType(resources.GetObject("txtKarte.BackgroundImage"), System.Drawing.Image)
        Me.txtKarte.Dock = CType(resources.GetObject("txtKarte.Dock"), System.Windows.Forms.DockStyle)
        Me.txtKarte.Enabled = CType(resources.GetObject("txtKarte.Enabled"), Boolean)
        Me.txtKarte.Font = CType(resources.GetObject("txtKarte.Font"), System.Drawing.Font)
        Me.txtKarte.ImeMode = CType(resources.GetObject("txtKarte.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtKarte.Location = CType(resources.GetObject("txtKarte.Location"), System.Drawing.Point)
        Me.txtKarte.MaxLength = CType(resources.GetObject("txtKarte.MaxLength"), Integer)
        Me.txtKarte.Multiline = CType(resources.GetObject("txtKarte.Multiline"), Boolean)
        Me.txtKarte.Name = "txtKarte"
        Me.txtKarte.PasswordChar = CType(resources.GetObject("txtKarte.PasswordChar"), Char)
        Me.txtKarte.RightToLeft = CType(resources.GetObject("txtKarte.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtKarte.ScrollBars = CType(resources.GetObject("txtKarte.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtKarte.Size = CType(resources.GetObject("txtKarte.Size"), System.Drawing.Size)
        Me.txtKarte.TabIndex = CType(resources.GetObject("txtKarte.TabIndex"), Integer)
        Me.txtKarte.Text = resources.GetString("txtKarte.Text")
        Me.txtKarte.TextAlign = CType(resources.GetObject("txtKarte.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtKarte.Visible = CType(resources.GetObject("txtKarte.Visible"), Boolean)
        Me.txtKarte.WordWrap = CType(resources.GetObject("txtKarte.WordWrap"), Boolean)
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
        'frmEntryPatientSimple
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.cmbSex)
        Me.Controls.Add(Me.btnEntry)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblFix14)
        Me.Controls.Add(Me.lblFix13)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.lblFix3)
        Me.Controls.Add(Me.lblFix2)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.txtKarte)
        Me.Controls.Add(Me.dtpBirth)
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
        Me.Name = "frmEntryPatientSimple"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
