Partial Class frmHospital
    Inherits System.Windows.Forms.Form

#Region " Windows Form デザイナで生成されたコード "

    'フォームは破棄をクリーンアップする独自のリストをオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。 
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnEntry As System.Windows.Forms.Button
    Friend WithEvents lblFix5 As System.Windows.Forms.Label
    Friend WithEvents lblFix4 As System.Windows.Forms.Label
    Friend WithEvents lblFix6 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
	Friend WithEvents lblFix1 As System.Windows.Forms.Label
	Friend WithEvents txtNameLast As System.Windows.Forms.TextBox
	Friend WithEvents lblFix2 As System.Windows.Forms.Label
	Friend WithEvents txtNameFirst As System.Windows.Forms.TextBox
	Friend WithEvents lblFix3 As System.Windows.Forms.Label
	Friend WithEvents txtHospitalName As System.Windows.Forms.TextBox
	Friend WithEvents txtAddress As System.Windows.Forms.TextBox
	Friend WithEvents txtPhone As System.Windows.Forms.TextBox
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmHospital))
		Me.lblFix5 = New System.Windows.Forms.Label()
		Me.lblFix4 = New System.Windows.Forms.Label()
		Me.txtPhone = New System.Windows.Forms.TextBox()
		Me.txtAddress = New System.Windows.Forms.TextBox()
		Me.lblFix6 = New System.Windows.Forms.Label()
		Me.txtEmail = New System.Windows.Forms.TextBox()
		Me.lblFix1 = New System.Windows.Forms.Label()
		Me.txtNameLast = New System.Windows.Forms.TextBox()
		Me.lblFix2 = New System.Windows.Forms.Label()
		Me.txtNameFirst = New System.Windows.Forms.TextBox()
		Me.lblFix3 = New System.Windows.Forms.Label()
		Me.txtHospitalName = New System.Windows.Forms.TextBox()
		Me.btnExit = New System.Windows.Forms.Button()
		Me.btnEntry = New System.Windows.Forms.Button()
		Me.SuspendLayout()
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
		'txtPhone
		'
		Me.txtPhone.AccessibleDescription = resources.GetString("txtPhone.AccessibleDescription")
		Me.txtPhone.AccessibleName = resources.GetString("txtPhone.AccessibleName")
		Me.txtPhone.Anchor = CType(resources.GetObject("txtPhone.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.txtPhone.AutoSize = CType(resources.GetObject("txtPhone.AutoSize"), Boolean)
		Me.txtPhone.BackgroundImage = CType(resources.GetObject("txtPhone.BackgroundImage"), System.Drawing.Image)
		Me.txtPhone.Dock = CType(resources.GetObject("txtPhone.Dock"), System.Windows.Forms.DockStyle)
		Me.txtPhone.Enabled = CType(resources.GetObject("txtPhone.Enabled"), Boolean)
		Me.txtPhone.Font = CType(resources.GetObject("txtPhone.Font"), System.Drawing.Font)
		Me.txtPhone.ImeMode = CType(resources.GetObject("txtPhone.ImeMode"), System.Windows.Forms.ImeMode)
		Me.txtPhone.Location = CType(resources.GetObject("txtPhone.Location"), System.Drawing.Point)
		Me.txtPhone.MaxLength = CType(resources.GetObject("txtPhone.MaxLength"), Integer)
		Me.txtPhone.Multiline = CType(resources.GetObject("txtPhone.Multiline"), Boolean)
		Me.txtPhone.Name = "txtPhone"
		Me.txtPhone.PasswordChar = CType(resources.GetObject("txtPhone.PasswordChar"), Char)
		Me.txtPhone.RightToLeft = CType(resources.GetObject("txtPhone.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.txtPhone.ScrollBars = CType(resources.GetObject("txtPhone.ScrollBars"), System.Windows.Forms.ScrollBars)
		Me.txtPhone.Size = CType(resources.GetObject("txtPhone.Size"), System.Drawing.Size)
		Me.txtPhone.TabIndex = CType(resources.GetObject("txtPhone.TabIndex"), Integer)
		Me.txtPhone.Text = resources.GetString("txtPhone.Text")
		Me.txtPhone.TextAlign = CType(resources.GetObject("txtPhone.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		Me.txtPhone.Visible = CType(resources.GetObject("txtPhone.Visible"), Boolean)
		Me.txtPhone.WordWrap = CType(resources.GetObject("txtPhone.WordWrap"), Boolean)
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
		Me.txtAddress.Multiline = CType(resources.GetObject("txtAddress.Multiline"), Boolean)
		Me.txtAddress.Name = "txtAddress"
		Me.txtAddress.PasswordChar = CType(resources.GetObject("txtAddress.PasswordChar"), Char)
		Me.txtAddress.RightToLeft = CType(resources.GetObject("txtAddress.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.txtAddress.ScrollBars = CType(resources.GetObject("txtAddress.ScrollBars"), System.Windows.Forms.ScrollBars)
		Me.txtAddress.Size = CType(resources.GetObject("txtAddress.Size"), System.Drawing.Size)
		Me.txtAddress.TabIndex = CType(resources.GetObject("txtAddress.TabIndex"), Integer)
		Me.txtAddress.Text = resources.GetString("txtAddress.Text")
		Me.txtAddress.TextAlign = CType(resources.GetObject("txtAddress.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		Me.txtAddress.Visible = CType(resources.GetObject("txtAddress.Visible"), Boolean)
		Me.txtAddress.WordWrap = CType(resources.GetObject("txtAddress.WordWrap"), Boolean)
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
		'txtEmail
		'
		Me.txtEmail.AccessibleDescription = resources.GetString("txtEmail.AccessibleDescription")
		Me.txtEmail.AccessibleName = resources.GetString("txtEmail.AccessibleName")
		Me.txtEmail.Anchor = CType(resources.GetObject("txtEmail.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.txtEmail.AutoSize = CType(resources.GetObject("txtEmail.AutoSize"), Boolean)
		Me.txtEmail.BackgroundImage = CType(resources.GetObject("txtEmail.BackgroundImage"), System.Drawing.Image)
		Me.txtEmail.Dock = CType(resources.GetObject("txtEmail.Dock"), System.Windows.Forms.DockStyle)
		Me.txtEmail.Enabled = CType(resources.GetObject("txtEmail.Enabled"), Boolean)
		Me.txtEmail.Font = CType(resources.GetObject("txtEmail.Font"), System.Drawing.Font)
		Me.txtEmail.ImeMode = CType(resources.GetObject("txtEmail.ImeMode"), System.Windows.Forms.ImeMode)
		Me.txtEmail.Location = CType(resources.GetObject("txtEmail.Location"), System.Drawing.Point)
		Me.txtEmail.MaxLength = CType(resources.GetObject("txtEmail.MaxLength"), Integer)
		Me.txtEmail.Multiline = CType(resources.GetObject("txtEmail.Multiline"), Boolean)
		Me.txtEmail.Name = "txtEmail"
		Me.txtEmail.PasswordChar = CType(resources.GetObject("txtEmail.PasswordChar"), Char)
		Me.txtEmail.RightToLeft = CType(resources.GetObject("txtEmail.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.txtEmail.ScrollBars = CType(resources.GetObject("txtEmail.ScrollBars"), System.Windows.Forms.ScrollBars)
		Me.txtEmail.Size = CType(resources.GetObject("txtEmail.Size"), System.Drawing.Size)
		Me.txtEmail.TabIndex = CType(resources.GetObject("txtEmail.TabIndex"), Integer)
		Me.txtEmail.Text = resources.GetString("txtEmail.Text")
		Me.txtEmail.TextAlign = CType(resources.GetObject("txtEmail.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		Me.txtEmail.Visible = CType(resources.GetObject("txtEmail.Visible"), Boolean)
		Me.txtEmail.WordWrap = CType(resources.GetObject("txtEmail.WordWrap"), Boolean)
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
		'txtNameLast
		'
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
		'txtNameFirst
		'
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
		'txtHospitalName
		'
		Me.txtHospitalName.AccessibleDescription = resources.GetString("txtHospitalName.AccessibleDescription")
		Me.txtHospitalName.AccessibleName = resources.GetString("txtHospitalName.AccessibleName")
		Me.txtHospitalName.Anchor = CType(resources.GetObject("txtHospitalName.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.txtHospitalName.AutoSize = CType(resources.GetObject("txtHospitalName.AutoSize"), Boolean)
		Me.txtHospitalName.BackgroundImage = CType(resources.GetObject("txtHospitalName.BackgroundImage"), System.Drawing.Image)
		Me.txtHospitalName.Dock = CType(resources.GetObject("txtHospitalName.Dock"), System.Windows.Forms.DockStyle)
		Me.txtHospitalName.Enabled = CType(resources.GetObject("txtHospitalName.Enabled"), Boolean)
		Me.txtHospitalName.Font = CType(resources.GetObject("txtHospitalName.Font"), System.Drawing.Font)
		Me.txtHospitalName.ImeMode = CType(resources.GetObject("txtHospitalName.ImeMode"), System.Windows.Forms.ImeMode)
		Me.txtHospitalName.Location = CType(resources.GetObject("txtHospitalName.Location"), System.Drawing.Point)
		Me.txtHospitalName.MaxLength = CType(resources.GetObject("txtHospitalName.MaxLength"), Integer)
		Me.txtHospitalName.Multiline = CType(resources.GetObject("txtHospitalName.Multiline"), Boolean)
		Me.txtHospitalName.Name = "txtHospitalName"
		Me.txtHospitalName.PasswordChar = CType(resources.GetObject("txtHospitalName.PasswordChar"), Char)
		Me.txtHospitalName.RightToLeft = CType(resources.GetObject("txtHospitalName.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.txtHospitalName.ScrollBars = CType(resources.GetObject("txtHospitalName.ScrollBars"), System.Windows.Forms.ScrollBars)
		Me.txtHospitalName.Size = CType(resources.GetObject("txtHospitalName.Size"), System.Drawing.Size)
		Me.txtHospitalName.TabIndex = CType(resources.GetObject("txtHospitalName.TabIndex"), Integer)
		Me.txtHospitalName.Text = resources.GetString("txtHospitalName.Text")
		Me.txtHospitalName.TextAlign = CType(resources.GetObject("txtHospitalName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		Me.txtHospitalName.Visible = CType(resources.GetObject("txtHospitalName.Visible"), Boolean)
		Me.txtHospitalName.WordWrap = CType(resources.GetObject("txtHospitalName.WordWrap"), Boolean)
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
		'frmHospital
		'
		Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
		Me.AccessibleName = resources.GetString("$this.AccessibleName")
		Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
		Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
		Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
		Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
		Me.Controls.Add(Me.btnExit)
		Me.Controls.Add(Me.btnEntry)
		Me.Controls.Add(Me.lblFix3)
		Me.Controls.Add(Me.txtHospitalName)
		Me.Controls.Add(Me.lblFix2)
		Me.Controls.Add(Me.txtNameFirst)
		Me.Controls.Add(Me.lblFix1)
		Me.Controls.Add(Me.txtNameLast)
		Me.Controls.Add(Me.lblFix6)
		Me.Controls.Add(Me.txtEmail)
		Me.Controls.Add(Me.lblFix5)
		Me.Controls.Add(Me.lblFix4)
		Me.Controls.Add(Me.txtPhone)
		Me.Controls.Add(Me.txtAddress)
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
		Me.Name = "frmHospital"
		Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
		Me.Text = resources.GetString("$this.Text")
		Me.ResumeLayout(False)

	End Sub

#End Region

End Class
