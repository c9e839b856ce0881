Partial Class frmChgSelSection
    Inherits System.Windows.Forms.Form

#Region "Windows Form デザイナで生成されたコード "

    'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    '=========================================================
    'NOTE: 以下のプロシージャは Windows Form デザイナで必要です
    'Windows Form デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    '=========================================================
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmChgSelSection))
        Me.grpBoxMain = New System.Windows.Forms.GroupBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblFixFin = New System.Windows.Forms.Label()
        Me.lblFixSta = New System.Windows.Forms.Label()
        Me.lblDataFin = New System.Windows.Forms.Label()
        Me.lblDataSta = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.grpBoxSelect = New System.Windows.Forms.GroupBox()
        Me.rdBtnArea2 = New System.Windows.Forms.RadioButton()
        Me.rdBtnArea1 = New System.Windows.Forms.RadioButton()
        Me.grpBoxPart = New System.Windows.Forms.GroupBox()
        Me.lblFix3P = New System.Windows.Forms.Label()
        Me.lblFix2P = New System.Windows.Forms.Label()
        Me.lblFix1P = New System.Windows.Forms.Label()
        Me.hslBar2P = New System.Windows.Forms.HScrollBar()
        Me.lblSectionP = New System.Windows.Forms.Label()
        Me.lblDateTimeP = New System.Windows.Forms.Label()
        Me.hslBar1P = New System.Windows.Forms.HScrollBar()
        Me.grpBoxAll = New System.Windows.Forms.GroupBox()
        Me.lblFix3A = New System.Windows.Forms.Label()
        Me.lblFix2A = New System.Windows.Forms.Label()
        Me.lblFix1A = New System.Windows.Forms.Label()
        Me.hslBar2A = New System.Windows.Forms.HScrollBar()
        Me.lblSectionA = New System.Windows.Forms.Label()
        Me.lblDateTimeA = New System.Windows.Forms.Label()
        Me.hslBar1A = New System.Windows.Forms.HScrollBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.grpBoxMain.SuspendLayout()
        Me.grpBoxSelect.SuspendLayout()
        Me.grpBoxPart.SuspendLayout()
        Me.grpBoxAll.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpBoxMain
        '
        Me.grpBoxMain.AccessibleDescription = resources.GetString("grpBoxMain.AccessibleDescription")
        Me.grpBoxMain.AccessibleName = resources.GetString("grpBoxMain.AccessibleName")
        Me.grpBoxMain.Anchor = CType(resources.GetObject("grpBoxMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBoxMain.BackgroundImage = CType(resources.GetObject("grpBoxMain.BackgroundImage"), System.Drawing.Image)
        Me.grpBoxMain.Controls.Add(Me.btnClose)
        Me.grpBoxMain.Controls.Add(Me.lblFixFin)
        Me.grpBoxMain.Controls.Add(Me.lblFixSta)
        Me.grpBoxMain.Controls.Add(Me.lblDataFin)
        Me.grpBoxMain.Controls.Add(Me.lblDataSta)
        Me.grpBoxMain.Controls.Add(Me.btnSave)
        Me.grpBoxMain.Controls.Add(Me.grpBoxSelect)
        Me.grpBoxMain.Controls.Add(Me.grpBoxPart)
        Me.grpBoxMain.Controls.Add(Me.grpBoxAll)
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
        'btnClose
        '
        Me.btnClose.AccessibleDescription = resources.GetString("btnClose.AccessibleDescription")
        Me.btnClose.AccessibleName = resources.GetString("btnClose.AccessibleName")
        Me.btnClose.Anchor = CType(resources.GetObject("btnClose.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.Dock = CType(resources.GetObject("btnClose.Dock"), System.Windows.Forms.DockStyle)
        Me.btnClose.Enabled = CType(resources.GetObject("btnClose.Enabled"), Boolean)
        Me.btnClose.FlatStyle = CType(resources.GetObject("btnClose.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnClose.Font = CType(resources.GetObject("btnClose.Font"), System.Drawing.Font)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = CType(resources.GetObject("btnClose.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.ImageIndex = CType(resources.GetObject("btnClose.ImageIndex"), Integer)
        Me.btnClose.ImeMode = CType(resources.GetObject("btnClose.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnClose.Location = CType(resources.GetObject("btnClose.Location"), System.Drawing.Point)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = CType(resources.GetObject("btnClose.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnClose.Size = CType(resources.GetObject("btnClose.Size"), System.Drawing.Size)
        Me.btnClose.TabIndex = CType(resources.GetObject("btnClose.TabIndex"), Integer)
        Me.btnClose.Text = resources.GetString("btnClose.Text")
        Me.btnClose.TextAlign = CType(resources.GetObject("btnClose.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.Visible = CType(resources.GetObject("btnClose.Visible"), Boolean)
        '
        'lblFixFin
        '
        Me.lblFixFin.AccessibleDescription = resources.GetString("lblFixFin.AccessibleDescription")
        Me.lblFixFin.AccessibleName = resources.GetString("lblFixFin.AccessibleName")
        Me.lblFixFin.Anchor = CType(resources.GetObject("lblFixFin.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFixFin.AutoSize = CType(resources.GetObject("lblFixFin.AutoSize"), Boolean)
        Me.lblFixFin.Dock = CType(resources.GetObject("lblFixFin.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFixFin.Enabled = CType(resources.GetObject("lblFixFin.Enabled"), Boolean)
        Me.lblFixFin.Font = CType(resources.GetObject("lblFixFin.Font"), System.Drawing.Font)
        Me.lblFixFin.Image = CType(resources.GetObject("lblFixFin.Image"), System.Drawing.Image)
        Me.lblFixFin.ImageAlign = CType(resources.GetObject("lblFixFin.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFixFin.ImageIndex = CType(resources.GetObject("lblFixFin.ImageIndex"), Integer)
        Me.lblFixFin.ImeMode = CType(resources.GetObject("lblFixFin.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFixFin.Location = CType(resources.GetObject("lblFixFin.Location"), System.Drawing.Point)
        Me.lblFixFin.Name = "lblFixFin"
        Me.lblFixFin.RightToLeft = CType(resources.GetObject("lblFixFin.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFixFin.Size = CType(resources.GetObject("lblFixFin.Size"), System.Drawing.Size)
        Me.lblFixFin.TabIndex = CType(resources.GetObject("lblFixFin.TabIndex"), Integer)
        Me.lblFixFin.Text = resources.GetString("lblFixFin.Text")
        Me.lblFixFin.TextAlign = CType(resources.GetObject("lblFixFin.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFixFin.Visible = CType(resources.GetObject("lblFixFin.Visible"), Boolean)
        '
        'lblFixSta
        '
        Me.lblFixSta.AccessibleDescription = resources.GetString("lblFixSta.AccessibleDescription")
        Me.lblFixSta.AccessibleName = resources.GetString("lblFixSta.AccessibleName")
        Me.lblFixSta.Anchor = CType(resources.GetObject("lblFixSta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFixSta.AutoSize = CType(resources.GetObject("lblFixSta.AutoSize"), Boolean)
        Me.lblFixSta.Dock = CType(resources.GetObject("lblFixSta.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFixSta.Enabled = CType(resources.GetObject("lblFixSta.Enabled"), Boolean)
        Me.lblFixSta.Font = CType(resources.GetObject("lblFixSta.Font"), System.Drawing.Font)
        Me.lblFixSta.Image = CType(resources.GetObject("lblFixSta.Image"), System.Drawing.Image)
        Me.lblFixSta.ImageAlign = CType(resources.GetObject("lblFixSta.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFixSta.ImageIndex = CType(resources.GetObject("lblFixSta.ImageIndex"), Integer)
        Me.lblFixSta.ImeMode = CType(resources.GetObject("lblFixSta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFixSta.Location = CType(resources.GetObject("lblFixSta.Location"), System.Drawing.Point)
        Me.lblFixSta.Name = "lblFixSta"
        Me.lblFixSta.RightToLeft = CType(resources.GetObject("lblFixSta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFixSta.Size = CType(resources.GetObject("lblFixSta.Size"), System.Drawing.Size)
        Me.lblFixSta.TabIndex = CType(resources.GetObject("lblFixSta.TabIndex"), Integer)
        Me.lblFixSta.Text = resources.GetString("lblFixSta.Text")
        Me.lblFixSta.TextAlign = CType(resources.GetObject("lblFixSta.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFixSta.Visible = CType(resources.GetObject("lblFixSta.Visible"), Boolean)
        '
        'lblDataFin
        '
        Me.lblDataFin.AccessibleDescription = resources.GetString("lblDataFin.AccessibleDescription")
        Me.lblDataFin.AccessibleName = resources.GetString("lblDataFin.AccessibleName")
        Me.lblDataFin.Anchor = CType(resources.GetObject("lblDataFin.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblDataFin.AutoSize = CType(resources.GetObject("lblDataFin.AutoSize"), Boolean)
        Me.lblDataFin.BackColor = System.Drawing.Color.White
        Me.lblDataFin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDataFin.Dock = CType(resources.GetObject("lblDataFin.Dock"), System.Windows.Forms.DockStyle)
        Me.lblDataFin.Enabled = CType(resources.GetObject("lblDataFin.Enabled"), Boolean)
        Me.lblDataFin.Font = CType(resources.GetObject("lblDataFin.Font"), System.Drawing.Font)
        Me.lblDataFin.ForeColor = System.Drawing.Color.Gray
        Me.lblDataFin.Image = CType(resources.GetObject("lblDataFin.Image"), System.Drawing.Image)
        Me.lblDataFin.ImageAlign = CType(resources.GetObject("lblDataFin.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblDataFin.ImageIndex = CType(resources.GetObject("lblDataFin.ImageIndex"), Integer)
        Me.lblDataFin.ImeMode = CType(resources.GetObject("lblDataFin.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblDataFin.Location = CType(resources.GetObject("lblDataFin.Location"), System.Drawing.Point)
        Me.lblDataFin.Name = "lblDataFin"
        Me.lblDataFin.RightToLeft = CType(resources.GetObject("lblDataFin.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblDataFin.Size = CType(resources.GetObject("lblDataFin.Size"), System.Drawing.Size)
        Me.lblDataFin.TabIndex = CType(resources.GetObject("lblDataFin.TabIndex"), Integer)
        Me.lblDataFin.Text = resources.GetString("lblDataFin.Text")
        Me.lblDataFin.TextAlign = CType(resources.GetObject("lblDataFin.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblDataFin.Visible = CType(resources.GetObject("lblDataFin.Visible"), Boolean)
        '
        'lblDataSta
        '
        Me.lblDataSta.AccessibleDescription = resources.GetString("lblDataSta.AccessibleDescription")
        Me.lblDataSta.AccessibleName = resources.GetString("lblDataSta.AccessibleName")
        Me.lblDataSta.Anchor = CType(resources.GetObject("lblDataSta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblDataSta.AutoSize = CType(resources.GetObject("lblDataSta.AutoSize"), Boolean)
        Me.lblDataSta.BackColor = System.Drawing.Color.White
        Me.lblDataSta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDataSta.Dock = CType(resources.GetObject("lblDataSta.Dock"), System.Windows.Forms.DockStyle)
        Me.lblDataSta.Enabled = CType(resources.GetObject("lblDataSta.Enabled"), Boolean)
        Me.lblDataSta.Font = CType(resources.GetObject("lblDataSta.Font"), System.Drawing.Font)
        Me.lblDataSta.ForeColor = System.Drawing.Color.Gray
        Me.lblDataSta.Image = CType(resources.GetObject("lblDataSta.Image"), System.Drawing.Image)
        Me.lblDataSta.ImageAlign = CType(resources.GetObject("lblDataSta.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblDataSta.ImageIndex = CType(resources.GetObject("lblDataSta.ImageIndex"), Integer)
        Me.lblDataSta.ImeMode = CType(resources.GetObject("lblDataSta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblDataSta.Location = CType(resources.GetObject("lblDataSta.Location"), System.Drawing.Point)
        Me.lblDataSta.Name = "lblDataSta"
        Me.lblDataSta.RightToLeft = CType(resources.GetObject("lblDataSta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblDataSta.Size = CType(resources.GetObject("lblDataSta.Size"), System.Drawing.Size)
        Me.lblDataSta.TabIndex = CType(resources.GetObject("lblDataSta.TabIndex"), Integer)
        Me.lblDataSta.Text = resources.GetString("lblDataSta.Text")
        Me.lblDataSta.TextAlign = CType(resources.GetObject("lblDataSta.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblDataSta.Visible = CType(resources.GetObject("lblDataSta.Visible"), Boolean)
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = resources.GetString("btnSave.AccessibleDescription")
        Me.btnSave.AccessibleName = resources.GetString("btnSave.AccessibleName")
        Me.btnSave.Anchor = CType(resources.GetObject("btnSave.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackgroundImage = CType(resources.GetObject("btnSave.BackgroundImage"), System.Drawing.Image)
        Me.btnSave.Dock = CType(resources.GetObject("btnSave.Dock"), System.Windows.Forms.DockStyle)
        Me.btnSave.Enabled = CType(resources.GetObject("btnSave.Enabled"), Boolean)
        Me.btnSave.FlatStyle = CType(resources.GetObject("btnSave.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnSave.Font = CType(resources.GetObject("btnSave.Font"), System.Drawing.Font)
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = CType(resources.GetObject("btnSave.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnSave.ImageIndex = CType(resources.GetObject("btnSave.ImageIndex"), Integer)
        Me.btnSave.ImeMode = CType(resources.GetObject("btnSave.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnSave.Location = CType(resources.GetObject("btnSave.Location"), System.Drawing.Point)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RightToLeft = CType(resources.GetObject("btnSave.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnSave.Size = CType(resources.GetObject("btnSave.Size"), System.Drawing.Size)
        Me.btnSave.TabIndex = CType(resources.GetObject("btnSave.TabIndex"), Integer)
        Me.btnSave.Text = resources.GetString("btnSave.Text")
        Me.btnSave.TextAlign = CType(resources.GetObject("btnSave.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnSave.Visible = CType(resources.GetObject("btnSave.Visible"), Boolean)
        '
        'grpBoxSelect
        '
        Me.grpBoxSelect.AccessibleDescription = resources.GetString("grpBoxSelect.AccessibleDescription")
        Me.grpBoxSelect.AccessibleName = resources.GetString("grpBoxSelect.AccessibleName")
        Me.grpBoxSelect.Anchor = CType(resources.GetObject("grpBoxSelect.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBoxSelect.BackgroundImage = CType(resources.GetObject("grpBoxSelect.BackgroundImage"), System.Drawing.Image)
        Me.grpBoxSelect.Controls.Add(Me.rdBtnArea2)
        Me.grpBoxSelect.Controls.Add(Me.rdBtnArea1)
        Me.grpBoxSelect.Dock = CType(resources.GetObject("grpBoxSelect.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBoxSelect.Enabled = CType(resources.GetObject("grpBoxSelect.Enabled"), Boolean)
        Me.grpBoxSelect.Font = CType(resources.GetObject("grpBoxSelect.Font"), System.Drawing.Font)
        Me.grpBoxSelect.ImeMode = CType(resources.GetObject("grpBoxSelect.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBoxSelect.Location = CType(resources.GetObject("grpBoxSelect.Location"), System.Drawing.Point)
        Me.grpBoxSelect.Name = "grpBoxSelect"
        Me.grpBoxSelect.RightToLeft = CType(resources.GetObject("grpBoxSelect.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBoxSelect.Size = CType(resources.GetObject("grpBoxSelect.Size"), System.Drawing.Size)
        Me.grpBoxSelect.TabIndex = CType(resources.GetObject("grpBoxSelect.TabIndex"), Integer)
        Me.grpBoxSelect.TabStop = False
        Me.grpBoxSelect.Text = resources.GetString("grpBoxSelect.Text")
        Me.grpBoxSelect.Visible = CType(resources.GetObject("grpBoxSelect.Visible"), Boolean)
        '
        'rdBtnArea2
        '
        Me.rdBtnArea2.AccessibleDescription = resources.GetString("rdBtnArea2.AccessibleDescription")
        Me.rdBtnArea2.AccessibleName = resources.GetString("rdBtnArea2.AccessibleName")
        Me.rdBtnArea2.Anchor = CType(resources.GetObject("rdBtnArea2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdBtnArea2.Appearance = CType(resources.GetObject("rdBtnArea2.Appearance"), System.Windows.Forms.Appearance)
        Me.rdBtnArea2.BackgroundImage = CType(resources.GetObject("rdBtnArea2.BackgroundImage"), System.Drawing.Image)
        Me.rdBtnArea2.CheckAlign = CType(resources.GetObject("rdBtnArea2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnArea2.Dock = CType(resources.GetObject("rdBtnArea2.Dock"), System.Windows.Forms.DockStyle)
        Me.rdBtnArea2.Enabled = CType(resources.GetObject("rdBtnArea2.Enabled"), Boolean)
        Me.rdBtnArea2.FlatStyle = CType(resources.GetObject("rdBtnArea2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdBtnArea2.Font = CType(resources.GetObject("rdBtnArea2.Font"), System.Drawing.Font)
        Me.rdBtnArea2.Image = CType(resources.GetObject("rdBtnArea2.Image"), System.Drawing.Image)
        Me.rdBtnArea2.ImageAlign = CType(resources.GetObject("rdBtnArea2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnArea2.ImageIndex = CType(resources.GetObject("rdBtnArea2.ImageIndex"), Integer)
        Me.rdBtnArea2.ImeMode = CType(resources.GetObject("rdBtnArea2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdBtnArea2.Location = CType(resources.GetObject("rdBtnArea2.Location"), System.Drawing.Point)
        Me.rdBtnArea2.Name = "rdBtnArea2"
        Me.rdBtnArea2.RightToLeft = CType(resources.GetObject("rdBtnArea2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdBtnArea2.Size = CType(resources.GetObject("rdBtnArea2.Size"), System.Drawing.Size)
        Me.rdBtnArea2.TabIndex = CType(resources.GetObject("rdBtnArea2.TabIndex"), Integer)
        Me.rdBtnArea2.Text = resources.GetString("rdBtnArea2.Text")
        Me.rdBtnArea2.TextAlign = CType(resources.GetObject("rdBtnArea2.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnArea2.Visible = CType(resources.GetObject("rdBtnArea2.Visible"), Boolean)
        '
        'rdBtnArea1
        '
        Me.rdBtnArea1.AccessibleDescription = resources.GetString("rdBtnArea1.AccessibleDescription")
        Me.rdBtnArea1.AccessibleName = resources.GetString("rdBtnArea1.AccessibleName")
        Me.rdBtnArea1.Anchor = CType(resources.GetObject("rdBtnArea1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdBtnArea1.Appearance = CType(resources.GetObject("rdBtnArea1.Appearance"), System.Windows.Forms.Appearance)
        Me.rdBtnArea1.BackgroundImage = CType(resources.GetObject("rdBtnArea1.BackgroundImage"), System.Drawing.Image)
        Me.rdBtnArea1.CheckAlign = CType(resources.GetObject("rdBtnArea1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnArea1.Dock = CType(resources.GetObject("rdBtnArea1.Dock"), System.Windows.Forms.DockStyle)
        Me.rdBtnArea1.Enabled = CType(resources.GetObject("rdBtnArea1.Enabled"), Boolean)
        Me.rdBtnArea1.FlatStyle = CType(resources.GetObject("rdBtnArea1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdBtnArea1.Font = CType(resources.GetObject("rdBtnArea1.Font"), System.Drawing.Font)
        Me.rdBtnArea1.Image = CType(resources.GetObject("rdBtnArea1.Image"), System.Drawing.Image)
        Me.rdBtnArea1.ImageAlign = CType(resources.GetObject("rdBtnArea1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnArea1.ImageIndex = CType(resources.GetObject("rdBtnArea1.ImageIndex"), Integer)
        Me.rdBtnArea1.ImeMode = CType(resources.GetObject("rdBtnArea1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdBtnArea1.Location = CType(resources.GetObject("rdBtnArea1.Location"), System.Drawing.Point)
        Me.rdBtnArea1.Name = "rdBtnArea1"
        Me.rdBtnArea1.RightToLeft = CType(resources.GetObject("rdBtnArea1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdBtnArea1.Size = CType(resources.GetObject("rdBtnArea1.Size"), System.Drawing.Size)
        Me.rdBtnArea1.TabIndex = CType(resources.GetObject("rdBtnArea1.TabIndex"), Integer)
        Me.rdBtnArea1.Text = resources.GetString("rdBtnArea1.Text")
        Me.rdBtnArea1.TextAlign = CType(resources.GetObject("rdBtnArea1.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnArea1.Visible = CType(resources.GetObject("rdBtnArea1.Visible"), Boolean)
        '
        'grpBoxPart
        '
        Me.grpBoxPart.AccessibleDescription = resources.GetString("grpBoxPart.AccessibleDescription")
        Me.grpBoxPart.AccessibleName = resources.GetString("grpBoxPart.AccessibleName")
        Me.grpBoxPart.Anchor = CType(resources.GetObject("grpBoxPart.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBoxPart.BackgroundImage = CType(resources.GetObject("grpBoxPart.BackgroundImage"), System.Drawing.Image)
        Me.grpBoxPart.Controls.Add(Me.lblFix3P)
        Me.grpBoxPart.Controls.Add(Me.lblFix2P)
        Me.grpBoxPart.Controls.Add(Me.lblFix1P)
        Me.grpBoxPart.Controls.Add(Me.hslBar2P)
        Me.grpBoxPart.Controls.Add(Me.lblSectionP)
        Me.grpBoxPart.Controls.Add(Me.lblDateTimeP)
        Me.grpBoxPart.Controls.Add(Me.hslBar1P)
        Me.grpBoxPart.Dock = CType(resources.GetObject("grpBoxPart.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBoxPart.Enabled = CType(resources.GetObject("grpBoxPart.Enabled"), Boolean)
        Me.grpBoxPart.Font = CType(resources.GetObject("grpBoxPart.Font"), System.Drawing.Font)
        Me.grpBoxPart.ImeMode = CType(resources.GetObject("grpBoxPart.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBoxPart.Location = CType(resources.GetObject("grpBoxPart.Location"), System.Drawing.Point)
        Me.grpBoxPart.Name = "grpBoxPart"
        Me.grpBoxPart.RightToLeft = CType(resources.GetObject("grpBoxPart.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBoxPart.Size = CType(resources.GetObject("grpBoxPart.Size"), System.Drawing.Size)
        Me.grpBoxPart.TabIndex = CType(resources.GetObject("grpBoxPart.TabIndex"), Integer)
        Me.grpBoxPart.TabStop = False
        Me.grpBoxPart.Text = resources.GetString("grpBoxPart.Text")
        Me.grpBoxPart.Visible = CType(resources.GetObject("grpBoxPart.Visible"), Boolean)
        '
        'lblFix3P
        '
        Me.lblFix3P.AccessibleDescription = resources.GetString("lblFix3P.AccessibleDescription")
        Me.lblFix3P.AccessibleName = resources.GetString("lblFix3P.AccessibleName")
        Me.lblFix3P.Anchor = CType(resources.GetObject("lblFix3P.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix3P.AutoSize = CType(resources.GetObject("lblFix3P.AutoSize"), Boolean)
        Me.lblFix3P.Dock = CType(resources.GetObject("lblFix3P.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix3P.Enabled = CType(resources.GetObject("lblFix3P.Enabled"), Boolean)
        Me.lblFix3P.Font = CType(resources.GetObject("lblFix3P.Font"), System.Drawing.Font)
        Me.lblFix3P.Image = CType(resources.GetObject("lblFix3P.Image"), System.Drawing.Image)
        Me.lblFix3P.ImageAlign = CType(resources.GetObject("lblFix3P.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix3P.ImageIndex = CType(resources.GetObject("lblFix3P.ImageIndex"), Integer)
        Me.lblFix3P.ImeMode = CType(resources.GetObject("lblFix3P.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix3P.Location = CType(resources.GetObject("lblFix3P.Location"), System.Drawing.Point)
        Me.lblFix3P.Name = "lblFix3P"
        Me.lblFix3P.RightToLeft = CType(resources.GetObject("lblFix3P.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix3P.Size = CType(resources.GetObject("lblFix3P.Size"), System.Drawing.Size)
        Me.lblFix3P.TabIndex = CType(resources.GetObject("lblFix3P.TabIndex"), Integer)
        Me.lblFix3P.Text = resources.GetString("lblFix3P.Text")
        Me.lblFix3P.TextAlign = CType(resources.GetObject("lblFix3P.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix3P.Visible = CType(resources.GetObject("lblFix3P.Visible"), Boolean)
        '
        'lblFix2P
        '
        Me.lblFix2P.AccessibleDescription = resources.GetString("lblFix2P.AccessibleDescription")
        Me.lblFix2P.AccessibleName = resources.GetString("lblFix2P.AccessibleName")
        Me.lblFix2P.Anchor = CType(resources.GetObject("lblFix2P.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix2P.AutoSize = CType(resources.GetObject("lblFix2P.AutoSize"), Boolean)
        Me.lblFix2P.Dock = CType(resources.GetObject("lblFix2P.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix2P.Enabled = CType(resources.GetObject("lblFix2P.Enabled"), Boolean)
        Me.lblFix2P.Font = CType(resources.GetObject("lblFix2P.Font"), System.Drawing.Font)
        Me.lblFix2P.Image = CType(resources.GetObject("lblFix2P.Image"), System.Drawing.Image)
        Me.lblFix2P.ImageAlign = CType(resources.GetObject("lblFix2P.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix2P.ImageIndex = CType(resources.GetObject("lblFix2P.ImageIndex"), Integer)
        Me.lblFix2P.ImeMode = CType(resources.GetObject("lblFix2P.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix2P.Location = CType(resources.GetObject("lblFix2P.Location"), System.Drawing.Point)
        Me.lblFix2P.Name = "lblFix2P"
        Me.lblFix2P.RightToLeft = CType(resources.GetObject("lblFix2P.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix2P.Size = CType(resources.GetObject("lblFix2P.Size"), System.Drawing.Size)
        Me.lblFix2P.TabIndex = CType(resources.GetObject("lblFix2P.TabIndex"), Integer)
        Me.lblFix2P.Text = resources.GetString("lblFix2P.Text")
        Me.lblFix2P.TextAlign = CType(resources.GetObject("lblFix2P.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix2P.Visible = CType(resources.GetObject("lblFix2P.Visible"), Boolean)
        '
        'lblFix1P
        '
        Me.lblFix1P.AccessibleDescription = resources.GetString("lblFix1P.AccessibleDescription")
        Me.lblFix1P.AccessibleName = resources.GetString("lblFix1P.AccessibleName")
        Me.lblFix1P.Anchor = CType(resources.GetObject("lblFix1P.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix1P.AutoSize = CType(resources.GetObject("lblFix1P.AutoSize"), Boolean)
        Me.lblFix1P.Dock = CType(resources.GetObject("lblFix1P.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix1P.Enabled = CType(resources.GetObject("lblFix1P.Enabled"), Boolean)
        Me.lblFix1P.Font = CType(resources.GetObject("lblFix1P.Font"), System.Drawing.Font)
        Me.lblFix1P.Image = CType(resources.GetObject("lblFix1P.Image"), System.Drawing.Image)
        Me.lblFix1P.ImageAlign = CType(resources.GetObject("lblFix1P.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix1P.ImageIndex = CType(resources.GetObject("lblFix1P.ImageIndex"), Integer)
        Me.lblFix1P.ImeMode = CType(resources.GetObject("lblFix1P.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix1P.Location = CType(resources.GetObject("lblFix1P.Location"), System.Drawing.Point)
        Me.lblFix1P.Name = "lblFix1P"
        Me.lblFix1P.RightToLeft = CType(resources.GetObject("lblFix1P.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix1P.Size = CType(resources.GetObject("lblFix1P.Size"), System.Drawing.Size)
        Me.lblFix1P.TabIndex = CType(resources.GetObject("lblFix1P.TabIndex"), Integer)
        Me.lblFix1P.Text = resources.GetString("lblFix1P.Text")
        Me.lblFix1P.TextAlign = CType(resources.GetObject("lblFix1P.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix1P.Visible = CType(resources.GetObject("lblFix1P.Visible"), Boolean)
        '
        'hslBar2P
        '
        Me.hslBar2P.AccessibleDescription = resources.GetString("hslBar2P.AccessibleDescription")
        Me.hslBar2P.AccessibleName = resources.GetString("hslBar2P.AccessibleName")
        Me.hslBar2P.Anchor = CType(resources.GetObject("hslBar2P.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.hslBar2P.BackgroundImage = CType(resources.GetObject("hslBar2P.BackgroundImage"), System.Drawing.Image)
        Me.hslBar2P.Dock = CType(resources.GetObject("hslBar2P.Dock"), System.Windows.Forms.DockStyle)
        Me.hslBar2P.Enabled = CType(resources.GetObject("hslBar2P.Enabled"), Boolean)
        Me.hslBar2P.Font = CType(resources.GetObject("hslBar2P.Font"), System.Drawing.Font)
        Me.hslBar2P.ImeMode = CType(resources.GetObject("hslBar2P.ImeMode"), System.Windows.Forms.ImeMode)
        Me.hslBar2P.LargeChange = 1
        Me.hslBar2P.Location = CType(resources.GetObject("hslBar2P.Location"), System.Drawing.Point)
        Me.hslBar2P.Maximum = 0
        Me.hslBar2P.Name = "hslBar2P"
        Me.hslBar2P.RightToLeft = CType(resources.GetObject("hslBar2P.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.hslBar2P.Size = CType(resources.GetObject("hslBar2P.Size"), System.Drawing.Size)
        Me.hslBar2P.TabIndex = CType(resources.GetObject("hslBar2P.TabIndex"), Integer)
        Me.hslBar2P.Visible = CType(resources.GetObject("hslBar2P.Visible"), Boolean)
        '
        'lblSectionP
        '
        Me.lblSectionP.AccessibleDescription = resources.GetString("lblSectionP.AccessibleDescription")
        Me.lblSectionP.AccessibleName = resources.GetString("lblSectionP.AccessibleName")
        Me.lblSectionP.Anchor = CType(resources.GetObject("lblSectionP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblSectionP.AutoSize = CType(resources.GetObject("lblSectionP.AutoSize"), Boolean)
        Me.lblSectionP.BackColor = System.Drawing.Color.White
        Me.lblSectionP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSectionP.Dock = CType(resources.GetObject("lblSectionP.Dock"), System.Windows.Forms.DockStyle)
        Me.lblSectionP.Enabled = CType(resources.GetObject("lblSectionP.Enabled"), Boolean)
        Me.lblSectionP.Font = CType(resources.GetObject("lblSectionP.Font"), System.Drawing.Font)
        Me.lblSectionP.ForeColor = System.Drawing.Color.Gray
        Me.lblSectionP.Image = CType(resources.GetObject("lblSectionP.Image"), System.Drawing.Image)
        Me.lblSectionP.ImageAlign = CType(resources.GetObject("lblSectionP.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblSectionP.ImageIndex = CType(resources.GetObject("lblSectionP.ImageIndex"), Integer)
        Me.lblSectionP.ImeMode = CType(resources.GetObject("lblSectionP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblSectionP.Location = CType(resources.GetObject("lblSectionP.Location"), System.Drawing.Point)
        Me.lblSectionP.Name = "lblSectionP"
        Me.lblSectionP.RightToLeft = CType(resources.GetObject("lblSectionP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblSectionP.Size = CType(resources.GetObject("lblSectionP.Size"), System.Drawing.Size)
        Me.lblSectionP.TabIndex = CType(resources.GetObject("lblSectionP.TabIndex"), Integer)
        Me.lblSectionP.Text = resources.GetString("lblSectionP.Text")
        Me.lblSectionP.TextAlign = CType(resources.GetObject("lblSectionP.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblSectionP.Visible = CType(resources.GetObject("lblSectionP.Visible"), Boolean)
        '
        'lblDateTimeP
        '
        Me.lblDateTimeP.AccessibleDescription = resources.GetString("lblDateTimeP.AccessibleDescription")
        Me.lblDateTimeP.AccessibleName = resources.GetString("lblDateTimeP.AccessibleName")
        Me.lblDateTimeP.Anchor = CType(resources.GetObject("lblDateTimeP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblDateTimeP.AutoSize = CType(resources.GetObject("lblDateTimeP.AutoSize"), Boolean)
        Me.lblDateTimeP.BackColor = System.Drawing.Color.White
        Me.lblDateTimeP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDateTimeP.Dock = CType(resources.GetObject("lblDateTimeP.Dock"), System.Windows.Forms.DockStyle)
        Me.lblDateTimeP.Enabled = CType(resources.GetObject("lblDateTimeP.Enabled"), Boolean)
        Me.lblDateTimeP.Font = CType(resources.GetObject("lblDateTimeP.Font"), System.Drawing.Font)
        Me.lblDateTimeP.ForeColor = System.Drawing.Color.Gray
        Me.lblDateTimeP.Image = CType(resources.GetObject("lblDateTimeP.Image"), System.Drawing.Image)
        Me.lblDateTimeP.ImageAlign = CType(resources.GetObject("lblDateTimeP.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblDateTimeP.ImageIndex = CType(resources.GetObject("lblDateTimeP.ImageIndex"), Integer)
        Me.lblDateTimeP.ImeMode = CType(resources.GetObject("lblDateTimeP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblDateTimeP.Location = CType(resources.GetObject("lblDateTimeP.Location"), System.Drawing.Point)
        Me.lblDateTimeP.Name = "lblDateTimeP"
        Me.lblDateTimeP.RightToLeft = CType(resources.GetObject("lblDateTimeP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblDateTimeP.Size = CType(resources.GetObject("lblDateTimeP.Size"), System.Drawing.Size)
        Me.lblDateTimeP.TabIndex = CType(resources.GetObject("lblDateTimeP.TabIndex"), Integer)
        Me.lblDateTimeP.Text = resources.GetString("lblDateTimeP.Text")
        Me.lblDateTimeP.TextAlign = CType(resources.GetObject("lblDateTimeP.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblDateTimeP.Visible = CType(resources.GetObject("lblDateTimeP.Visible"), Boolean)
        '
        'hslBar1P
        '
        Me.hslBar1P.AccessibleDescription = resources.GetString("hslBar1P.AccessibleDescription")
        Me.hslBar1P.AccessibleName = resources.GetString("hslBar1P.AccessibleName")
        Me.hslBar1P.Anchor = CType(resources.GetObject("hslBar1P.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.hslBar1P.BackgroundImage = CType(resources.GetObject("hslBar1P.BackgroundImage"), System.Drawing.Image)
        Me.hslBar1P.Dock = CType(resources.GetObject("hslBar1P.Dock"), System.Windows.Forms.DockStyle)
        Me.hslBar1P.Enabled = CType(resources.GetObject("hslBar1P.Enabled"), Boolean)
        Me.hslBar1P.Font = CType(resources.GetObject("hslBar1P.Font"), System.Drawing.Font)
        Me.hslBar1P.ImeMode = CType(resources.GetObject("hslBar1P.ImeMode"), System.Windows.Forms.ImeMode)
        Me.hslBar1P.LargeChange = 1
        Me.hslBar1P.Location = CType(resources.GetObject("hslBar1P.Location"), System.Drawing.Point)
        Me.hslBar1P.Maximum = 0
        Me.hslBar1P.Name = "hslBar1P"
        Me.hslBar1P.RightToLeft = CType(resources.GetObject("hslBar1P.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.hslBar1P.Size = CType(resources.GetObject("hslBar1P.Size"), System.Drawing.Size)
        Me.hslBar1P.TabIndex = CType(resources.GetObject("hslBar1P.TabIndex"), Integer)
        Me.hslBar1P.Visible = CType(resources.GetObject("hslBar1P.Visible"), Boolean)
        '
        'grpBoxAll
        '
        Me.grpBoxAll.AccessibleDescription = resources.GetString("grpBoxAll.AccessibleDescription")
        Me.grpBoxAll.AccessibleName = resources.GetString("grpBoxAll.AccessibleName")
        Me.grpBoxAll.Anchor = CType(resources.GetObject("grpBoxAll.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBoxAll.BackgroundImage = CType(resources.GetObject("grpBoxAll.BackgroundImage"), System.Drawing.Image)
        Me.grpBoxAll.Controls.Add(Me.lblFix3A)
        Me.grpBoxAll.Controls.Add(Me.lblFix2A)
        Me.grpBoxAll.Controls.Add(Me.lblFix1A)
        Me.grpBoxAll.Controls.Add(Me.hslBar2A)
        Me.grpBoxAll.Controls.Add(Me.lblSectionA)
        Me.grpBoxAll.Controls.Add(Me.lblDateTimeA)
        Me.grpBoxAll.Controls.Add(Me.hslBar1A)
        Me.grpBoxAll.Dock = CType(resources.GetObject("grpBoxAll.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBoxAll.Enabled = CType(resources.GetObject("grpBoxAll.Enabled"), Boolean)
        Me.grpBoxAll.Font = CType(resources.GetObject("grpBoxAll.Font"), System.Drawing.Font)
        Me.grpBoxAll.ImeMode = CType(resources.GetObject("grpBoxAll.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBoxAll.Location = CType(resources.GetObject("grpBoxAll.Location"), System.Drawing.Point)
        Me.grpBoxAll.Name = "grpBoxAll"
        Me.grpBoxAll.RightToLeft = CType(resources.GetObject("grpBoxAll.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBoxAll.Size = CType(resources.GetObject("grpBoxAll.Size"), System.Drawing.Size)
        Me.grpBoxAll.TabIndex = CType(resources.GetObject("grpBoxAll.TabIndex"), Integer)
        Me.grpBoxAll.TabStop = False
        Me.grpBoxAll.Text = resources.GetString("grpBoxAll.Text")
        Me.grpBoxAll.Visible = CType(resources.GetObject("grpBoxAll.Visible"), Boolean)
        '
        'lblFix3A
        '
        Me.lblFix3A.AccessibleDescription = resources.GetString("lblFix3A.AccessibleDescription")
        Me.lblFix3A.AccessibleName = resources.GetString("lblFix3A.AccessibleName")
        Me.lblFix3A.Anchor = CType(resources.GetObject("lblFix3A.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix3A.AutoSize = CType(resources.GetObject("lblFix3A.AutoSize"), Boolean)
        Me.lblFix3A.Dock = CType(resources.GetObject("lblFix3A.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix3A.Enabled = CType(resources.GetObject("lblFix3A.Enabled"), Boolean)
        Me.lblFix3A.Font = CType(resources.GetObject("lblFix3A.Font"), System.Drawing.Font)
        Me.lblFix3A.Image = CType(resources.GetObject("lblFix3A.Image"), System.Drawing.Image)
        Me.lblFix3A.ImageAlign = CType(resources.GetObject("lblFix3A.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix3A.ImageIndex = CType(resources.GetObject("lblFix3A.ImageIndex"), Integer)
        Me.lblFix3A.ImeMode = CType(resources.GetObject("lblFix3A.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix3A.Location = CType(resources.GetObject("lblFix3A.Location"), System.Drawing.Point)
        Me.lblFix3A.Name = "lblFix3A"
        Me.lblFix3A.RightToLeft = CType(resources.GetObject("lblFix3A.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix3A.Size = CType(resources.GetObject("lblFix3A.Size"), System.Drawing.Size)
        Me.lblFix3A.TabIndex = CType(resources.GetObject("lblFix3A.TabIndex"), Integer)
        Me.lblFix3A.Text = resources.GetString("lblFix3A.Text")
        Me.lblFix3A.TextAlign = CType(resources.GetObject("lblFix3A.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix3A.Visible = CType(resources.GetObject("lblFix3A.Visible"), Boolean)
        '
        'lblFix2A
        '
        Me.lblFix2A.AccessibleDescription = resources.GetString("lblFix2A.AccessibleDescription")
        Me.lblFix2A.AccessibleName = resources.GetString("lblFix2A.AccessibleName")
        Me.lblFix2A.Anchor = CType(resources.GetObject("lblFix2A.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix2A.AutoSize = CType(resources.GetObject("lblFix2A.AutoSize"), Boolean)
        Me.lblFix2A.Dock = CType(resources.GetObject("lblFix2A.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix2A.Enabled = CType(resources.GetObject("lblFix2A.Enabled"), Boolean)
        Me.lblFix2A.Font = CType(resources.GetObject("lblFix2A.Font"), System.Drawing.Font)
        Me.lblFix2A.Image = CType(resources.GetObject("lblFix2A.Image"), System.Drawing.Image)
        Me.lblFix2A.ImageAlign = CType(resources.GetObject("lblFix2A.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix2A.ImageIndex = CType(resources.GetObject("lblFix2A.ImageIndex"), Integer)
        Me.lblFix2A.ImeMode = CType(resources.GetObject("lblFix2A.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix2A.Location = CType(resources.GetObject("lblFix2A.Location"), System.Drawing.Point)
        Me.lblFix2A.Name = "lblFix2A"
        Me.lblFix2A.RightToLeft = CType(resources.GetObject("lblFix2A.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix2A.Size = CType(resources.GetObject("lblFix2A.Size"), System.Drawing.Size)
        Me.lblFix2A.TabIndex = CType(resources.GetObject("lblFix2A.TabIndex"), Integer)
        Me.lblFix2A.Text = resources.GetString("lblFix2A.Text")
        Me.lblFix2A.TextAlign = CType(resources.GetObject("lblFix2A.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix2A.Visible = CType(resources.GetObject("lblFix2A.Visible"), Boolean)
        '
        'lblFix1A
        '
        Me.lblFix1A.AccessibleDescription = resources.GetString("lblFix1A.AccessibleDescription")
        Me.lblFix1A.AccessibleName = resources.GetString("lblFix1A.AccessibleName")
        Me.lblFix1A.Anchor = CType(resources.GetObject("lblFix1A.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix1A.AutoSize = CType(resources.GetObject("lblFix1A.AutoSize"), Boolean)
        Me.lblFix1A.Dock = CType(resources.GetObject("lblFix1A.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix1A.Enabled = CType(resources.GetObject("lblFix1A.Enabled"), Boolean)
        Me.lblFix1A.Font = CType(resources.GetObject("lblFix1A.Font"), System.Drawing.Font)
        Me.lblFix1A.Image = CType(resources.GetObject("lblFix1A.Image"), System.Drawing.Image)
        Me.lblFix1A.ImageAlign = CType(resources.GetObject("lblFix1A.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix1A.ImageIndex = CType(resources.GetObject("lblFix1A.ImageIndex"), Integer)
        Me.lblFix1A.ImeMode = CType(resources.GetObject("lblFix1A.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix1A.Location = CType(resources.GetObject("lblFix1A.Location"), System.Drawing.Point)
        Me.lblFix1A.Name = "lblFix1A"
        Me.lblFix1A.RightToLeft = CType(resources.GetObject("lblFix1A.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix1A.Size = CType(resources.GetObject("lblFix1A.Size"), System.Drawing.Size)
        Me.lblFix1A.TabIndex = CType(resources.GetObject("lblFix1A.TabIndex"), Integer)
        Me.lblFix1A.Text = resources.GetString("lblFix1A.Text")
        Me.lblFix1A.TextAlign = CType(resources.GetObject("lblFix1A.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix1A.Visible = CType(resources.GetObject("lblFix1A.Visible"), Boolean)
        '
        'hslBar2A
        '
        Me.hslBar2A.AccessibleDescription = resources.GetString("hslBar2A.AccessibleDescription")
        Me.hslBar2A.AccessibleName = resources.GetString("hslBar2A.AccessibleName")
        Me.hslBar2A.Anchor = CType(resources.GetObject("hslBar2A.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.hslBar2A.BackgroundImage = CType(resources.GetObject("hslBar2A.BackgroundImage"), System.Drawing.Image)
        Me.hslBar2A.Dock = CType(resources.GetObject("hslBar2A.Dock"), System.Windows.Forms.DockStyle)
        Me.hslBar2A.Enabled = CType(resources.GetObject("hslBar2A.Enabled"), Boolean)
        Me.hslBar2A.Font = CType(resources.GetObject("hslBar2A.Font"), System.Drawing.Font)
        Me.hslBar2A.ImeMode = CType(resources.GetObject("hslBar2A.ImeMode"), System.Windows.Forms.ImeMode)
        Me.hslBar2A.LargeChange = 1
        Me.hslBar2A.Location = CType(resources.GetObject("hslBar2A.Location"), System.Drawing.Point)
        Me.hslBar2A.Maximum = 0
        Me.hslBar2A.Name = "hslBar2A"
        Me.hslBar2A.RightToLeft = CType(resources.GetObject("hslBar2A.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.hslBar2A.Size = CType(resources.GetObject("hslBar2A.Size"), System.Drawing.Size)
        Me.hslBar2A.TabIndex = CType(resources.GetObject("hslBar2A.TabIndex"), Integer)
        Me.hslBar2A.Visible = CType(resources.GetObject("hslBar2A.Visible"), Boolean)
        '
        'lblSectionA
        '
        Me.lblSectionA.AccessibleDescription = resources.GetString("lblSectionA.AccessibleDescription")
        Me.lblSectionA.AccessibleName = resources.GetString("lblSectionA.AccessibleName")
        Me.lblSectionA.Anchor = CType(resources.GetObject("lblSectionA.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblSectionA.AutoSize = CType(resources.GetObject("lblSectionA.AutoSize"), Boolean)
        Me.lblSectionA.BackColor = System.Drawing.Color.White
        Me.lblSectionA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSectionA.Dock = CType(resources.GetObject("lblSectionA.Dock"), System.Windows.Forms.DockStyle)
        Me.lblSectionA.Enabled = CType(resources.GetObject("lblSectionA.Enabled"), Boolean)
        Me.lblSectionA.Font = CType(resources.GetObject("lblSectionA.Font"), System.Drawing.Font)
        Me.lblSectionA.ForeColor = System.Drawing.Color.Gray
        Me.lblSectionA.Image = CType(resources.GetObject("lblSectionA.Image"), System.Drawing.Image)
        Me.lblSectionA.ImageAlign = CType(resources.GetObject("lblSectionA.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblSectionA.ImageIndex = CType(resources.GetObject("lblSectionA.ImageIndex"), Integer)
        Me.lblSectionA.ImeMode = CType(resources.GetObject("lblSectionA.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblSectionA.Location = CType(resources.GetObject("lblSectionA.Location"), System.Drawing.Point)
        Me.lblSectionA.Name = "lblSectionA"
        Me.lblSectionA.RightToLeft = CType(resources.GetObject("lblSectionA.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblSectionA.Size = CType(resources.GetObject("lblSectionA.Size"), System.Drawing.Size)
        Me.lblSectionA.TabIndex = CType(resources.GetObject("lblSectionA.TabIndex"), Integer)
        Me.lblSectionA.Text = resources.GetString("lblSectionA.Text")
        Me.lblSectionA.TextAlign = CType(resources.GetObject("lblSectionA.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblSectionA.Visible = CType(resources.GetObject("lblSectionA.Visible"), Boolean)
        '
        'lblDateTimeA
        '
        Me.lblDateTimeA.AccessibleDescription = resources.GetString("lblDateTimeA.AccessibleDescription")
        Me.lblDateTimeA.AccessibleName = resources.GetString("lblDateTimeA.AccessibleName")
        Me.lblDateTimeA.Anchor = CType(resources.GetObject("lblDateTimeA.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblDateTimeA.AutoSize = CType(resources.GetObject("lblDateTimeA.AutoSize"), Boolean)
        Me.lblDateTimeA.BackColor = System.Drawing.Color.White
        Me.lblDateTimeA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDateTimeA.Dock = CType(resources.GetObject("lblDateTimeA.Dock"), System.Windows.Forms.DockStyle)
        Me.lblDateTimeA.Enabled = CType(resources.GetObject("lblDateTimeA.Enabled"), Boolean)
        Me.lblDateTimeA.Font = CType(resources.GetObject("lblDateTimeA.Font"), System.Drawing.Font)
        Me.lblDateTimeA.ForeColor = System.Drawing.Color.Gray
        Me.lblDateTimeA.Image = CType(resources.GetObject("lblDateTimeA.Image"), System.Drawing.Image)
        Me.lblDateTimeA.ImageAlign = CType(resources.GetObject("lblDateTimeA.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblDateTimeA.ImageIndex = CType(resources.GetObject("lblDateTimeA.ImageIndex"), Integer)
        Me.lblDateTimeA.ImeMode = CType(resources.GetObject("lblDateTimeA.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblDateTimeA.Location = CType(resources.GetObject("lblDateTimeA.Location"), System.Drawing.Point)
        Me.lblDateTimeA.Name = "lblDateTimeA"
        Me.lblDateTimeA.RightToLeft = CType(resources.GetObject("lblDateTimeA.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblDateTimeA.Size = CType(resources.GetObject("lblDateTimeA.Size"), System.Drawing.Size)
        Me.lblDateTimeA.TabIndex = CType(resources.GetObject("lblDateTimeA.TabIndex"), Integer)
        Me.lblDateTimeA.Text = resources.GetString("lblDateTimeA.Text")
        Me.lblDateTimeA.TextAlign = CType(resources.GetObject("lblDateTimeA.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblDateTimeA.Visible = CType(resources.GetObject("lblDateTimeA.Visible"), Boolean)
        '
        'hslBar1A
        '
        Me.hslBar1A.AccessibleDescription = resources.GetString("hslBar1A.AccessibleDescription")
        Me.hslBar1A.AccessibleName = resources.GetString("hslBar1A.AccessibleName")
        Me.hslBar1A.Anchor = CType(resources.GetObject("hslBar1A.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.hslBar1A.BackgroundImage = CType(resources.GetObject("hslBar1A.BackgroundImage"), System.Drawing.Image)
        Me.hslBar1A.Dock = CType(resources.GetObject("hslBar1A.Dock"), System.Windows.Forms.DockStyle)
        Me.hslBar1A.Enabled = CType(resources.GetObject("hslBar1A.Enabled"), Boolean)
        Me.hslBar1A.Font = CType(resources.GetObject("hslBar1A.Font"), System.Drawing.Font)
        Me.hslBar1A.ImeMode = CType(resources.GetObject("hslBar1A.ImeMode"), System.Windows.Forms.ImeMode)
        Me.hslBar1A.LargeChange = 1
        Me.hslBar1A.Location = CType(resources.GetObject("hslBar1A.Location"), System.Drawing.Point)
        Me.hslBar1A.Maximum = 0
        Me.hslBar1A.Name = "hslBar1A"
        Me.hslBar1A.RightToLeft = CType(resources.GetObject("hslBar1A.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.hslBar1A.Size = CType(resources.GetObject("hslBar1A.Size"), System.Drawing.Size)
        Me.hslBar1A.TabIndex = CType(resources.GetObject("hslBar1A.TabIndex"), Integer)
        Me.hslBar1A.Visible = CType(resources.GetObject("hslBar1A.Visible"), Boolean)
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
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
        'frmChgSelSection
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grpBoxMain)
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
        Me.Name = "frmChgSelSection"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.grpBoxMain.ResumeLayout(False)
        Me.grpBoxSelect.ResumeLayout(False)
        Me.grpBoxPart.ResumeLayout(False)
        Me.grpBoxAll.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpBoxMain As System.Windows.Forms.GroupBox
    Friend WithEvents rdBtnArea1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpBoxAll As System.Windows.Forms.GroupBox
    Friend WithEvents grpBoxPart As System.Windows.Forms.GroupBox
    Friend WithEvents grpBoxSelect As System.Windows.Forms.GroupBox
    Friend WithEvents hslBar1A As System.Windows.Forms.HScrollBar
    Friend WithEvents lblDateTimeA As System.Windows.Forms.Label
    Friend WithEvents lblSectionA As System.Windows.Forms.Label
    Friend WithEvents hslBar2A As System.Windows.Forms.HScrollBar
    Friend WithEvents hslBar2P As System.Windows.Forms.HScrollBar
    Friend WithEvents lblSectionP As System.Windows.Forms.Label
    Friend WithEvents lblDateTimeP As System.Windows.Forms.Label
    Friend WithEvents hslBar1P As System.Windows.Forms.HScrollBar
    Friend WithEvents lblFix1A As System.Windows.Forms.Label
    Friend WithEvents lblFix2A As System.Windows.Forms.Label
    Friend WithEvents lblFix2P As System.Windows.Forms.Label
    Friend WithEvents lblFix1P As System.Windows.Forms.Label
    Friend WithEvents lblDataSta As System.Windows.Forms.Label
    Friend WithEvents lblDataFin As System.Windows.Forms.Label
    Friend WithEvents lblFixSta As System.Windows.Forms.Label
    Friend WithEvents lblFixFin As System.Windows.Forms.Label
    Friend WithEvents rdBtnArea2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblFix3A As System.Windows.Forms.Label
    Friend WithEvents lblFix3P As System.Windows.Forms.Label
#End Region 

End Class
