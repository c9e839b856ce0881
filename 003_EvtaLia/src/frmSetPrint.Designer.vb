Option Strict Off
Option Explicit On
Partial Class frmSetPrint
#Region "Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

	'フォームがクラスの管理をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Windows フォーム デザイナで必要なプロシージャです。
	Private components As System.ComponentModel.IContainer
    Friend WithEvents grpBoxOpt1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents grpBoxOpt2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTm As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHi3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHi1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLo3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLo1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dlgPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents dlgPrnPrev As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents grpBoxOpt3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkOpt3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpt2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpt6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpt5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpt4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpt1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOptDP As System.Windows.Forms.CheckBox
    Friend WithEvents lblFix02 As System.Windows.Forms.Label
    Friend WithEvents chkOpt0 As System.Windows.Forms.CheckBox
    Friend WithEvents grpBoxOpt4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFix00 As System.Windows.Forms.Label
    Friend WithEvents lblFix01 As System.Windows.Forms.Label
    Friend WithEvents lblFix20 As System.Windows.Forms.Label
    Friend WithEvents lblFix10 As System.Windows.Forms.Label
    Friend WithEvents lblFix11 As System.Windows.Forms.Label
    Friend WithEvents lblFix12 As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'また、Windows フォーム デザイナを使用して修正できます。  
    'コード エディタを使って修正しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSetPrint))
        Me.grpBoxOpt1 = New System.Windows.Forms.GroupBox
        Me.chkOptDP = New System.Windows.Forms.CheckBox
        Me.grpBoxOpt4 = New System.Windows.Forms.GroupBox
        Me.chkOpt0 = New System.Windows.Forms.CheckBox
        Me.grpBoxOpt3 = New System.Windows.Forms.GroupBox
        Me.chkOpt3 = New System.Windows.Forms.CheckBox
        Me.chkOpt2 = New System.Windows.Forms.CheckBox
        Me.chkOpt6 = New System.Windows.Forms.CheckBox
        Me.chkOpt5 = New System.Windows.Forms.CheckBox
        Me.chkOpt4 = New System.Windows.Forms.CheckBox
        Me.chkOpt1 = New System.Windows.Forms.CheckBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpBoxOpt2 = New System.Windows.Forms.GroupBox
        Me.lblFix10 = New System.Windows.Forms.Label
        Me.lblFix00 = New System.Windows.Forms.Label
        Me.cmbTm = New System.Windows.Forms.ComboBox
        Me.lblFix20 = New System.Windows.Forms.Label
        Me.cmbHi3 = New System.Windows.Forms.ComboBox
        Me.cmbHi1 = New System.Windows.Forms.ComboBox
        Me.cmbLo3 = New System.Windows.Forms.ComboBox
        Me.cmbLo1 = New System.Windows.Forms.ComboBox
        Me.lblFix12 = New System.Windows.Forms.Label
        Me.lblFix11 = New System.Windows.Forms.Label
        Me.lblFix02 = New System.Windows.Forms.Label
        Me.lblFix01 = New System.Windows.Forms.Label
        Me.dlgPrint = New System.Windows.Forms.PrintDialog
        Me.dlgPrnPrev = New System.Windows.Forms.PrintPreviewDialog
        Me.grpBoxOpt1.SuspendLayout()
        Me.grpBoxOpt4.SuspendLayout()
        Me.grpBoxOpt3.SuspendLayout()
        Me.grpBoxOpt2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpBoxOpt1
        '
        Me.grpBoxOpt1.AccessibleDescription = resources.GetString("grpBoxOpt1.AccessibleDescription")
        Me.grpBoxOpt1.AccessibleName = resources.GetString("grpBoxOpt1.AccessibleName")
        Me.grpBoxOpt1.Anchor = CType(resources.GetObject("grpBoxOpt1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBoxOpt1.BackgroundImage = CType(resources.GetObject("grpBoxOpt1.BackgroundImage"), System.Drawing.Image)
        Me.grpBoxOpt1.Controls.Add(Me.chkOptDP)
        Me.grpBoxOpt1.Controls.Add(Me.grpBoxOpt4)
        Me.grpBoxOpt1.Controls.Add(Me.grpBoxOpt3)
        Me.grpBoxOpt1.Dock = CType(resources.GetObject("grpBoxOpt1.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBoxOpt1.Enabled = CType(resources.GetObject("grpBoxOpt1.Enabled"), Boolean)
        Me.grpBoxOpt1.Font = CType(resources.GetObject("grpBoxOpt1.Font"), System.Drawing.Font)
        Me.grpBoxOpt1.ImeMode = CType(resources.GetObject("grpBoxOpt1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBoxOpt1.Location = CType(resources.GetObject("grpBoxOpt1.Location"), System.Drawing.Point)
        Me.grpBoxOpt1.Name = "grpBoxOpt1"
        Me.grpBoxOpt1.RightToLeft = CType(resources.GetObject("grpBoxOpt1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBoxOpt1.Size = CType(resources.GetObject("grpBoxOpt1.Size"), System.Drawing.Size)
        Me.grpBoxOpt1.TabIndex = CType(resources.GetObject("grpBoxOpt1.TabIndex"), Integer)
        Me.grpBoxOpt1.TabStop = False
        Me.grpBoxOpt1.Text = resources.GetString("grpBoxOpt1.Text")
        Me.grpBoxOpt1.Visible = CType(resources.GetObject("grpBoxOpt1.Visible"), Boolean)
        '
        'chkOptDP
        '
        Me.chkOptDP.AccessibleDescription = resources.GetString("chkOptDP.AccessibleDescription")
        Me.chkOptDP.AccessibleName = resources.GetString("chkOptDP.AccessibleName")
        Me.chkOptDP.Anchor = CType(resources.GetObject("chkOptDP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkOptDP.Appearance = CType(resources.GetObject("chkOptDP.Appearance"), System.Windows.Forms.Appearance)
        Me.chkOptDP.BackgroundImage = CType(resources.GetObject("chkOptDP.BackgroundImage"), System.Drawing.Image)
        Me.chkOptDP.CheckAlign = CType(resources.GetObject("chkOptDP.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkOptDP.Dock = CType(resources.GetObject("chkOptDP.Dock"), System.Windows.Forms.DockStyle)
        Me.chkOptDP.Enabled = CType(resources.GetObject("chkOptDP.Enabled"), Boolean)
        Me.chkOptDP.FlatStyle = CType(resources.GetObject("chkOptDP.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkOptDP.Font = CType(resources.GetObject("chkOptDP.Font"), System.Drawing.Font)
        Me.chkOptDP.Image = CType(resources.GetObject("chkOptDP.Image"), System.Drawing.Image)
        Me.chkOptDP.ImageAlign = CType(resources.GetObject("chkOptDP.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkOptDP.ImageIndex = CType(resources.GetObject("chkOptDP.ImageIndex"), Integer)
        Me.chkOptDP.ImeMode = CType(resources.GetObject("chkOptDP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkOptDP.Location = CType(resources.GetObject("chkOptDP.Location"), System.Drawing.Point)
        Me.chkOptDP.Name = "chkOptDP"
        Me.chkOptDP.RightToLeft = CType(resources.GetObject("chkOptDP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkOptDP.Size = CType(resources.GetObject("chkOptDP.Size"), System.Drawing.Size)
        Me.chkOptDP.TabIndex = CType(resources.GetObject("chkOptDP.TabIndex"), Integer)
        Me.chkOptDP.Text = resources.GetString("chkOptDP.Text")
        Me.chkOptDP.TextAlign = CType(resources.GetObject("chkOptDP.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkOptDP.Visible = CType(resources.GetObject("chkOptDP.Visible"), Boolean)
        '
        'grpBoxOpt4
        '
        Me.grpBoxOpt4.AccessibleDescription = resources.GetString("grpBoxOpt4.AccessibleDescription")
        Me.grpBoxOpt4.AccessibleName = resources.GetString("grpBoxOpt4.AccessibleName")
        Me.grpBoxOpt4.Anchor = CType(resources.GetObject("grpBoxOpt4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBoxOpt4.BackgroundImage = CType(resources.GetObject("grpBoxOpt4.BackgroundImage"), System.Drawing.Image)
        Me.grpBoxOpt4.Controls.Add(Me.chkOpt0)
        Me.grpBoxOpt4.Dock = CType(resources.GetObject("grpBoxOpt4.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBoxOpt4.Enabled = CType(resources.GetObject("grpBoxOpt4.Enabled"), Boolean)
        Me.grpBoxOpt4.Font = CType(resources.GetObject("grpBoxOpt4.Font"), System.Drawing.Font)
        Me.grpBoxOpt4.ImeMode = CType(resources.GetObject("grpBoxOpt4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBoxOpt4.Location = CType(resources.GetObject("grpBoxOpt4.Location"), System.Drawing.Point)
        Me.grpBoxOpt4.Name = "grpBoxOpt4"
        Me.grpBoxOpt4.RightToLeft = CType(resources.GetObject("grpBoxOpt4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBoxOpt4.Size = CType(resources.GetObject("grpBoxOpt4.Size"), System.Drawing.Size)
        Me.grpBoxOpt4.TabIndex = CType(resources.GetObject("grpBoxOpt4.TabIndex"), Integer)
        Me.grpBoxOpt4.TabStop = False
        Me.grpBoxOpt4.Text = resources.GetString("grpBoxOpt4.Text")
        Me.grpBoxOpt4.Visible = CType(resources.GetObject("grpBoxOpt4.Visible"), Boolean)
        '
        'chkOpt0
        '
        Me.chkOpt0.AccessibleDescription = resources.GetString("chkOpt0.AccessibleDescription")
        Me.chkOpt0.AccessibleName = resources.GetString("chkOpt0.AccessibleName")
        Me.chkOpt0.Anchor = CType(resources.GetObject("chkOpt0.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkOpt0.Appearance = CType(resources.GetObject("chkOpt0.Appearance"), System.Windows.Forms.Appearance)
        Me.chkOpt0.BackgroundImage = CType(resources.GetObject("chkOpt0.BackgroundImage"), System.Drawing.Image)
        Me.chkOpt0.CheckAlign = CType(resources.GetObject("chkOpt0.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt0.Dock = CType(resources.GetObject("chkOpt0.Dock"), System.Windows.Forms.DockStyle)
        Me.chkOpt0.Enabled = CType(resources.GetObject("chkOpt0.Enabled"), Boolean)
        Me.chkOpt0.FlatStyle = CType(resources.GetObject("chkOpt0.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkOpt0.Font = CType(resources.GetObject("chkOpt0.Font"), System.Drawing.Font)
        Me.chkOpt0.Image = CType(resources.GetObject("chkOpt0.Image"), System.Drawing.Image)
        Me.chkOpt0.ImageAlign = CType(resources.GetObject("chkOpt0.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt0.ImageIndex = CType(resources.GetObject("chkOpt0.ImageIndex"), Integer)
        Me.chkOpt0.ImeMode = CType(resources.GetObject("chkOpt0.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkOpt0.Location = CType(resources.GetObject("chkOpt0.Location"), System.Drawing.Point)
        Me.chkOpt0.Name = "chkOpt0"
        Me.chkOpt0.RightToLeft = CType(resources.GetObject("chkOpt0.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkOpt0.Size = CType(resources.GetObject("chkOpt0.Size"), System.Drawing.Size)
        Me.chkOpt0.TabIndex = CType(resources.GetObject("chkOpt0.TabIndex"), Integer)
        Me.chkOpt0.Text = resources.GetString("chkOpt0.Text")
        Me.chkOpt0.TextAlign = CType(resources.GetObject("chkOpt0.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt0.Visible = CType(resources.GetObject("chkOpt0.Visible"), Boolean)
        '
        'grpBoxOpt3
        '
        Me.grpBoxOpt3.AccessibleDescription = resources.GetString("grpBoxOpt3.AccessibleDescription")
        Me.grpBoxOpt3.AccessibleName = resources.GetString("grpBoxOpt3.AccessibleName")
        Me.grpBoxOpt3.Anchor = CType(resources.GetObject("grpBoxOpt3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBoxOpt3.BackgroundImage = CType(resources.GetObject("grpBoxOpt3.BackgroundImage"), System.Drawing.Image)
        Me.grpBoxOpt3.Controls.Add(Me.chkOpt3)
        Me.grpBoxOpt3.Controls.Add(Me.chkOpt2)
        Me.grpBoxOpt3.Controls.Add(Me.chkOpt6)
        Me.grpBoxOpt3.Controls.Add(Me.chkOpt5)
        Me.grpBoxOpt3.Controls.Add(Me.chkOpt4)
        Me.grpBoxOpt3.Controls.Add(Me.chkOpt1)
        Me.grpBoxOpt3.Dock = CType(resources.GetObject("grpBoxOpt3.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBoxOpt3.Enabled = CType(resources.GetObject("grpBoxOpt3.Enabled"), Boolean)
        Me.grpBoxOpt3.Font = CType(resources.GetObject("grpBoxOpt3.Font"), System.Drawing.Font)
        Me.grpBoxOpt3.ImeMode = CType(resources.GetObject("grpBoxOpt3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBoxOpt3.Location = CType(resources.GetObject("grpBoxOpt3.Location"), System.Drawing.Point)
        Me.grpBoxOpt3.Name = "grpBoxOpt3"
        Me.grpBoxOpt3.RightToLeft = CType(resources.GetObject("grpBoxOpt3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBoxOpt3.Size = CType(resources.GetObject("grpBoxOpt3.Size"), System.Drawing.Size)
        Me.grpBoxOpt3.TabIndex = CType(resources.GetObject("grpBoxOpt3.TabIndex"), Integer)
        Me.grpBoxOpt3.TabStop = False
        Me.grpBoxOpt3.Text = resources.GetString("grpBoxOpt3.Text")
        Me.grpBoxOpt3.Visible = CType(resources.GetObject("grpBoxOpt3.Visible"), Boolean)
        '
        'chkOpt3
        '
        Me.chkOpt3.AccessibleDescription = resources.GetString("chkOpt3.AccessibleDescription")
        Me.chkOpt3.AccessibleName = resources.GetString("chkOpt3.AccessibleName")
        Me.chkOpt3.Anchor = CType(resources.GetObject("chkOpt3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkOpt3.Appearance = CType(resources.GetObject("chkOpt3.Appearance"), System.Windows.Forms.Appearance)
        Me.chkOpt3.BackgroundImage = CType(resources.GetObject("chkOpt3.BackgroundImage"), System.Drawing.Image)
        Me.chkOpt3.CheckAlign = CType(resources.GetObject("chkOpt3.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt3.Dock = CType(resources.GetObject("chkOpt3.Dock"), System.Windows.Forms.DockStyle)
        Me.chkOpt3.Enabled = CType(resources.GetObject("chkOpt3.Enabled"), Boolean)
        Me.chkOpt3.FlatStyle = CType(resources.GetObject("chkOpt3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkOpt3.Font = CType(resources.GetObject("chkOpt3.Font"), System.Drawing.Font)
        Me.chkOpt3.Image = CType(resources.GetObject("chkOpt3.Image"), System.Drawing.Image)
        Me.chkOpt3.ImageAlign = CType(resources.GetObject("chkOpt3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt3.ImageIndex = CType(resources.GetObject("chkOpt3.ImageIndex"), Integer)
        Me.chkOpt3.ImeMode = CType(resources.GetObject("chkOpt3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkOpt3.Location = CType(resources.GetObject("chkOpt3.Location"), System.Drawing.Point)
        Me.chkOpt3.Name = "chkOpt3"
        Me.chkOpt3.RightToLeft = CType(resources.GetObject("chkOpt3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkOpt3.Size = CType(resources.GetObject("chkOpt3.Size"), System.Drawing.Size)
        Me.chkOpt3.TabIndex = CType(resources.GetObject("chkOpt3.TabIndex"), Integer)
        Me.chkOpt3.Text = resources.GetString("chkOpt3.Text")
        Me.chkOpt3.TextAlign = CType(resources.GetObject("chkOpt3.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt3.Visible = CType(resources.GetObject("chkOpt3.Visible"), Boolean)
        '
        'chkOpt2
        '
        Me.chkOpt2.AccessibleDescription = resources.GetString("chkOpt2.AccessibleDescription")
        Me.chkOpt2.AccessibleName = resources.GetString("chkOpt2.AccessibleName")
        Me.chkOpt2.Anchor = CType(resources.GetObject("chkOpt2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkOpt2.Appearance = CType(resources.GetObject("chkOpt2.Appearance"), System.Windows.Forms.Appearance)
        Me.chkOpt2.BackgroundImage = CType(resources.GetObject("chkOpt2.BackgroundImage"), System.Drawing.Image)
        Me.chkOpt2.CheckAlign = CType(resources.GetObject("chkOpt2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt2.Dock = CType(resources.GetObject("chkOpt2.Dock"), System.Windows.Forms.DockStyle)
        Me.chkOpt2.Enabled = CType(resources.GetObject("chkOpt2.Enabled"), Boolean)
        Me.chkOpt2.FlatStyle = CType(resources.GetObject("chkOpt2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkOpt2.Font = CType(resources.GetObject("chkOpt2.Font"), System.Drawing.Font)
        Me.chkOpt2.Image = CType(resources.GetObject("chkOpt2.Image"), System.Drawing.Image)
        Me.chkOpt2.ImageAlign = CType(resources.GetObject("chkOpt2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt2.ImageIndex = CType(resources.GetObject("chkOpt2.ImageIndex"), Integer)
        Me.chkOpt2.ImeMode = CType(resources.GetObject("chkOpt2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkOpt2.Location = CType(resources.GetObject("chkOpt2.Location"), System.Drawing.Point)
        Me.chkOpt2.Name = "chkOpt2"
        Me.chkOpt2.RightToLeft = CType(resources.GetObject("chkOpt2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkOpt2.Size = CType(resources.GetObject("chkOpt2.Size"), System.Drawing.Size)
        Me.chkOpt2.TabIndex = CType(resources.GetObject("chkOpt2.TabIndex"), Integer)
        Me.chkOpt2.Text = resources.GetString("chkOpt2.Text")
        Me.chkOpt2.TextAlign = CType(resources.GetObject("chkOpt2.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt2.Visible = CType(resources.GetObject("chkOpt2.Visible"), Boolean)
        '
        'chkOpt6
        '
        Me.chkOpt6.AccessibleDescription = resources.GetString("chkOpt6.AccessibleDescription")
        Me.chkOpt6.AccessibleName = resources.GetString("chkOpt6.AccessibleName")
        Me.chkOpt6.Anchor = CType(resources.GetObject("chkOpt6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkOpt6.Appearance = CType(resources.GetObject("chkOpt6.Appearance"), System.Windows.Forms.Appearance)
        Me.chkOpt6.BackgroundImage = CType(resources.GetObject("chkOpt6.BackgroundImage"), System.Drawing.Image)
        Me.chkOpt6.CheckAlign = CType(resources.GetObject("chkOpt6.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt6.Dock = CType(resources.GetObject("chkOpt6.Dock"), System.Windows.Forms.DockStyle)
        Me.chkOpt6.Enabled = CType(resources.GetObject("chkOpt6.Enabled"), Boolean)
        Me.chkOpt6.FlatStyle = CType(resources.GetObject("chkOpt6.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkOpt6.Font = CType(resources.GetObject("chkOpt6.Font"), System.Drawing.Font)
        Me.chkOpt6.Image = CType(resources.GetObject("chkOpt6.Image"), System.Drawing.Image)
        Me.chkOpt6.ImageAlign = CType(resources.GetObject("chkOpt6.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt6.ImageIndex = CType(resources.GetObject("chkOpt6.ImageIndex"), Integer)
        Me.chkOpt6.ImeMode = CType(resources.GetObject("chkOpt6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkOpt6.Location = CType(resources.GetObject("chkOpt6.Location"), System.Drawing.Point)
        Me.chkOpt6.Name = "chkOpt6"
        Me.chkOpt6.RightToLeft = CType(resources.GetObject("chkOpt6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkOpt6.Size = CType(resources.GetObject("chkOpt6.Size"), System.Drawing.Size)
        Me.chkOpt6.TabIndex = CType(resources.GetObject("chkOpt6.TabIndex"), Integer)
        Me.chkOpt6.Text = resources.GetString("chkOpt6.Text")
        Me.chkOpt6.TextAlign = CType(resources.GetObject("chkOpt6.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt6.Visible = CType(resources.GetObject("chkOpt6.Visible"), Boolean)
        '
        'chkOpt5
        '
        Me.chkOpt5.AccessibleDescription = resources.GetString("chkOpt5.AccessibleDescription")
        Me.chkOpt5.AccessibleName = resources.GetString("chkOpt5.AccessibleName")
        Me.chkOpt5.Anchor = CType(resources.GetObject("chkOpt5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkOpt5.Appearance = CType(resources.GetObject("chkOpt5.Appearance"), System.Windows.Forms.Appearance)
        Me.chkOpt5.BackgroundImage = CType(resources.GetObject("chkOpt5.BackgroundImage"), System.Drawing.Image)
        Me.chkOpt5.CheckAlign = CType(resources.GetObject("chkOpt5.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt5.Dock = CType(resources.GetObject("chkOpt5.Dock"), System.Windows.Forms.DockStyle)
        Me.chkOpt5.Enabled = CType(resources.GetObject("chkOpt5.Enabled"), Boolean)
        Me.chkOpt5.FlatStyle = CType(resources.GetObject("chkOpt5.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkOpt5.Font = CType(resources.GetObject("chkOpt5.Font"), System.Drawing.Font)
        Me.chkOpt5.Image = CType(resources.GetObject("chkOpt5.Image"), System.Drawing.Image)
        Me.chkOpt5.ImageAlign = CType(resources.GetObject("chkOpt5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt5.ImageIndex = CType(resources.GetObject("chkOpt5.ImageIndex"), Integer)
        Me.chkOpt5.ImeMode = CType(resources.GetObject("chkOpt5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkOpt5.Location = CType(resources.GetObject("chkOpt5.Location"), System.Drawing.Point)
        Me.chkOpt5.Name = "chkOpt5"
        Me.chkOpt5.RightToLeft = CType(resources.GetObject("chkOpt5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkOpt5.Size = CType(resources.GetObject("chkOpt5.Size"), System.Drawing.Size)
        Me.chkOpt5.TabIndex = CType(resources.GetObject("chkOpt5.TabIndex"), Integer)
        Me.chkOpt5.Text = resources.GetString("chkOpt5.Text")
        Me.chkOpt5.TextAlign = CType(resources.GetObject("chkOpt5.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt5.Visible = CType(resources.GetObject("chkOpt5.Visible"), Boolean)
        '
        'chkOpt4
        '
        Me.chkOpt4.AccessibleDescription = resources.GetString("chkOpt4.AccessibleDescription")
        Me.chkOpt4.AccessibleName = resources.GetString("chkOpt4.AccessibleName")
        Me.chkOpt4.Anchor = CType(resources.GetObject("chkOpt4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkOpt4.Appearance = CType(resources.GetObject("chkOpt4.Appearance"), System.Windows.Forms.Appearance)
        Me.chkOpt4.BackgroundImage = CType(resources.GetObject("chkOpt4.BackgroundImage"), System.Drawing.Image)
        Me.chkOpt4.CheckAlign = CType(resources.GetObject("chkOpt4.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt4.Dock = CType(resources.GetObject("chkOpt4.Dock"), System.Windows.Forms.DockStyle)
        Me.chkOpt4.Enabled = CType(resources.GetObject("chkOpt4.Enabled"), Boolean)
        Me.chkOpt4.FlatStyle = CType(resources.GetObject("chkOpt4.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkOpt4.Font = CType(resources.GetObject("chkOpt4.Font"), System.Drawing.Font)
        Me.chkOpt4.Image = CType(resources.GetObject("chkOpt4.Image"), System.Drawing.Image)
        Me.chkOpt4.ImageAlign = CType(resources.GetObject("chkOpt4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt4.ImageIndex = CType(resources.GetObject("chkOpt4.ImageIndex"), Integer)
        Me.chkOpt4.ImeMode = CType(resources.GetObject("chkOpt4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkOpt4.Location = CType(resources.GetObject("chkOpt4.Location"), System.Drawing.Point)
        Me.chkOpt4.Name = "chkOpt4"
        Me.chkOpt4.RightToLeft = CType(resources.GetObject("chkOpt4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkOpt4.Size = CType(resources.GetObject("chkOpt4.Size"), System.Drawing.Size)
        Me.chkOpt4.TabIndex = CType(resources.GetObject("chkOpt4.TabIndex"), Integer)
        Me.chkOpt4.Text = resources.GetString("chkOpt4.Text")
        Me.chkOpt4.TextAlign = CType(resources.GetObject("chkOpt4.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt4.Visible = CType(resources.GetObject("chkOpt4.Visible"), Boolean)
        '
        'chkOpt1
        '
        Me.chkOpt1.AccessibleDescription = resources.GetString("chkOpt1.AccessibleDescription")
        Me.chkOpt1.AccessibleName = resources.GetString("chkOpt1.AccessibleName")
        Me.chkOpt1.Anchor = CType(resources.GetObject("chkOpt1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkOpt1.Appearance = CType(resources.GetObject("chkOpt1.Appearance"), System.Windows.Forms.Appearance)
        Me.chkOpt1.BackgroundImage = CType(resources.GetObject("chkOpt1.BackgroundImage"), System.Drawing.Image)
        Me.chkOpt1.CheckAlign = CType(resources.GetObject("chkOpt1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt1.Dock = CType(resources.GetObject("chkOpt1.Dock"), System.Windows.Forms.DockStyle)
        Me.chkOpt1.Enabled = CType(resources.GetObject("chkOpt1.Enabled"), Boolean)
        Me.chkOpt1.FlatStyle = CType(resources.GetObject("chkOpt1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkOpt1.Font = CType(resources.GetObject("chkOpt1.Font"), System.Drawing.Font)
        Me.chkOpt1.Image = CType(resources.GetObject("chkOpt1.Image"), System.Drawing.Image)
        Me.chkOpt1.ImageAlign = CType(resources.GetObject("chkOpt1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt1.ImageIndex = CType(resources.GetObject("chkOpt1.ImageIndex"), Integer)
        Me.chkOpt1.ImeMode = CType(resources.GetObject("chkOpt1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkOpt1.Location = CType(resources.GetObject("chkOpt1.Location"), System.Drawing.Point)
        Me.chkOpt1.Name = "chkOpt1"
        Me.chkOpt1.RightToLeft = CType(resources.GetObject("chkOpt1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkOpt1.Size = CType(resources.GetObject("chkOpt1.Size"), System.Drawing.Size)
        Me.chkOpt1.TabIndex = CType(resources.GetObject("chkOpt1.TabIndex"), Integer)
        Me.chkOpt1.Text = resources.GetString("chkOpt1.Text")
        Me.chkOpt1.TextAlign = CType(resources.GetObject("chkOpt1.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkOpt1.Visible = CType(resources.GetObject("chkOpt1.Visible"), Boolean)
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleDescription = resources.GetString("btnPrint.AccessibleDescription")
        Me.btnPrint.AccessibleName = resources.GetString("btnPrint.AccessibleName")
        Me.btnPrint.Anchor = CType(resources.GetObject("btnPrint.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.BackgroundImage = CType(resources.GetObject("btnPrint.BackgroundImage"), System.Drawing.Image)
        Me.btnPrint.Dock = CType(resources.GetObject("btnPrint.Dock"), System.Windows.Forms.DockStyle)
        Me.btnPrint.Enabled = CType(resources.GetObject("btnPrint.Enabled"), Boolean)
        Me.btnPrint.FlatStyle = CType(resources.GetObject("btnPrint.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnPrint.Font = CType(resources.GetObject("btnPrint.Font"), System.Drawing.Font)
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageAlign = CType(resources.GetObject("btnPrint.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnPrint.ImageIndex = CType(resources.GetObject("btnPrint.ImageIndex"), Integer)
        Me.btnPrint.ImeMode = CType(resources.GetObject("btnPrint.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnPrint.Location = CType(resources.GetObject("btnPrint.Location"), System.Drawing.Point)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.RightToLeft = CType(resources.GetObject("btnPrint.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnPrint.Size = CType(resources.GetObject("btnPrint.Size"), System.Drawing.Size)
        Me.btnPrint.TabIndex = CType(resources.GetObject("btnPrint.TabIndex"), Integer)
        Me.btnPrint.Text = resources.GetString("btnPrint.Text")
        Me.btnPrint.TextAlign = CType(resources.GetObject("btnPrint.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnPrint.Visible = CType(resources.GetObject("btnPrint.Visible"), Boolean)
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
        'grpBoxOpt2
        '
        Me.grpBoxOpt2.AccessibleDescription = resources.GetString("grpBoxOpt2.AccessibleDescription")
        Me.grpBoxOpt2.AccessibleName = resources.GetString("grpBoxOpt2.AccessibleName")
        Me.grpBoxOpt2.Anchor = CType(resources.GetObject("grpBoxOpt2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBoxOpt2.BackgroundImage = CType(resources.GetObject("grpBoxOpt2.BackgroundImage"), System.Drawing.Image)
        Me.grpBoxOpt2.Controls.Add(Me.lblFix10)
        Me.grpBoxOpt2.Controls.Add(Me.lblFix00)
        Me.grpBoxOpt2.Controls.Add(Me.cmbTm)
        Me.grpBoxOpt2.Controls.Add(Me.lblFix20)
        Me.grpBoxOpt2.Controls.Add(Me.cmbHi3)
        Me.grpBoxOpt2.Controls.Add(Me.cmbHi1)
        Me.grpBoxOpt2.Controls.Add(Me.cmbLo3)
        Me.grpBoxOpt2.Controls.Add(Me.cmbLo1)
        Me.grpBoxOpt2.Controls.Add(Me.lblFix12)
        Me.grpBoxOpt2.Controls.Add(Me.lblFix11)
        Me.grpBoxOpt2.Controls.Add(Me.lblFix02)
        Me.grpBoxOpt2.Controls.Add(Me.lblFix01)
        Me.grpBoxOpt2.Dock = CType(resources.GetObject("grpBoxOpt2.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBoxOpt2.Enabled = CType(resources.GetObject("grpBoxOpt2.Enabled"), Boolean)
        Me.grpBoxOpt2.Font = CType(resources.GetObject("grpBoxOpt2.Font"), System.Drawing.Font)
        Me.grpBoxOpt2.ImeMode = CType(resources.GetObject("grpBoxOpt2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBoxOpt2.Location = CType(resources.GetObject("grpBoxOpt2.Location"), System.Drawing.Point)
        Me.grpBoxOpt2.Name = "grpBoxOpt2"
        Me.grpBoxOpt2.RightToLeft = CType(resources.GetObject("grpBoxOpt2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBoxOpt2.Size = CType(resources.GetObject("grpBoxOpt2.Size"), System.Drawing.Size)
        Me.grpBoxOpt2.TabIndex = CType(resources.GetObject("grpBoxOpt2.TabIndex"), Integer)
        Me.grpBoxOpt2.TabStop = False
        Me.grpBoxOpt2.Text = resources.GetString("grpBoxOpt2.Text")
        Me.grpBoxOpt2.Visible = CType(resources.GetObject("grpBoxOpt2.Visible"), Boolean)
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
        'lblFix00
        '
        Me.lblFix00.AccessibleDescription = resources.GetString("lblFix00.AccessibleDescription")
        Me.lblFix00.AccessibleName = resources.GetString("lblFix00.AccessibleName")
        Me.lblFix00.Anchor = CType(resources.GetObject("lblFix00.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix00.AutoSize = CType(resources.GetObject("lblFix00.AutoSize"), Boolean)
        Me.lblFix00.Dock = CType(resources.GetObject("lblFix00.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix00.Enabled = CType(resources.GetObject("lblFix00.Enabled"), Boolean)
        Me.lblFix00.Font = CType(resources.GetObject("lblFix00.Font"), System.Drawing.Font)
        Me.lblFix00.Image = CType(resources.GetObject("lblFix00.Image"), System.Drawing.Image)
        Me.lblFix00.ImageAlign = CType(resources.GetObject("lblFix00.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix00.ImageIndex = CType(resources.GetObject("lblFix00.ImageIndex"), Integer)
        Me.lblFix00.ImeMode = CType(resources.GetObject("lblFix00.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix00.Location = CType(resources.GetObject("lblFix00.Location"), System.Drawing.Point)
        Me.lblFix00.Name = "lblFix00"
        Me.lblFix00.RightToLeft = CType(resources.GetObject("lblFix00.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix00.Size = CType(resources.GetObject("lblFix00.Size"), System.Drawing.Size)
        Me.lblFix00.TabIndex = CType(resources.GetObject("lblFix00.TabIndex"), Integer)
        Me.lblFix00.Text = resources.GetString("lblFix00.Text")
        Me.lblFix00.TextAlign = CType(resources.GetObject("lblFix00.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix00.Visible = CType(resources.GetObject("lblFix00.Visible"), Boolean)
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
        'lblFix12
        '
        Me.lblFix12.AccessibleDescription = resources.GetString("lblFix12.AccessibleDescription")
        Me.lblFix12.AccessibleName = resources.GetString("lblFix12.AccessibleName")
        Me.lblFix12.Anchor = CType(resources.GetObject("lblFix12.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix12.AutoSize = CType(resources.GetObject("lblFix12.AutoSize"), Boolean)
        Me.lblFix12.Dock = CType(resources.GetObject("lblFix12.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix12.Enabled = CType(resources.GetObject("lblFix12.Enabled"), Boolean)
        Me.lblFix12.Font = CType(resources.GetObject("lblFix12.Font"), System.Drawing.Font)
        Me.lblFix12.Image = CType(resources.GetObject("lblFix12.Image"), System.Drawing.Image)
        Me.lblFix12.ImageAlign = CType(resources.GetObject("lblFix12.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix12.ImageIndex = CType(resources.GetObject("lblFix12.ImageIndex"), Integer)
        Me.lblFix12.ImeMode = CType(resources.GetObject("lblFix12.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix12.Location = CType(resources.GetObject("lblFix12.Location"), System.Drawing.Point)
        Me.lblFix12.Name = "lblFix12"
        Me.lblFix12.RightToLeft = CType(resources.GetObject("lblFix12.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix12.Size = CType(resources.GetObject("lblFix12.Size"), System.Drawing.Size)
        Me.lblFix12.TabIndex = CType(resources.GetObject("lblFix12.TabIndex"), Integer)
        Me.lblFix12.Text = resources.GetString("lblFix12.Text")
        Me.lblFix12.TextAlign = CType(resources.GetObject("lblFix12.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix12.Visible = CType(resources.GetObject("lblFix12.Visible"), Boolean)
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
        'lblFix02
        '
        Me.lblFix02.AccessibleDescription = resources.GetString("lblFix02.AccessibleDescription")
        Me.lblFix02.AccessibleName = resources.GetString("lblFix02.AccessibleName")
        Me.lblFix02.Anchor = CType(resources.GetObject("lblFix02.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix02.AutoSize = CType(resources.GetObject("lblFix02.AutoSize"), Boolean)
        Me.lblFix02.Dock = CType(resources.GetObject("lblFix02.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix02.Enabled = CType(resources.GetObject("lblFix02.Enabled"), Boolean)
        Me.lblFix02.Font = CType(resources.GetObject("lblFix02.Font"), System.Drawing.Font)
        Me.lblFix02.Image = CType(resources.GetObject("lblFix02.Image"), System.Drawing.Image)
        Me.lblFix02.ImageAlign = CType(resources.GetObject("lblFix02.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix02.ImageIndex = CType(resources.GetObject("lblFix02.ImageIndex"), Integer)
        Me.lblFix02.ImeMode = CType(resources.GetObject("lblFix02.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix02.Location = CType(resources.GetObject("lblFix02.Location"), System.Drawing.Point)
        Me.lblFix02.Name = "lblFix02"
        Me.lblFix02.RightToLeft = CType(resources.GetObject("lblFix02.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix02.Size = CType(resources.GetObject("lblFix02.Size"), System.Drawing.Size)
        Me.lblFix02.TabIndex = CType(resources.GetObject("lblFix02.TabIndex"), Integer)
        Me.lblFix02.Text = resources.GetString("lblFix02.Text")
        Me.lblFix02.TextAlign = CType(resources.GetObject("lblFix02.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix02.Visible = CType(resources.GetObject("lblFix02.Visible"), Boolean)
        '
        'lblFix01
        '
        Me.lblFix01.AccessibleDescription = resources.GetString("lblFix01.AccessibleDescription")
        Me.lblFix01.AccessibleName = resources.GetString("lblFix01.AccessibleName")
        Me.lblFix01.Anchor = CType(resources.GetObject("lblFix01.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix01.AutoSize = CType(resources.GetObject("lblFix01.AutoSize"), Boolean)
        Me.lblFix01.Dock = CType(resources.GetObject("lblFix01.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix01.Enabled = CType(resources.GetObject("lblFix01.Enabled"), Boolean)
        Me.lblFix01.Font = CType(resources.GetObject("lblFix01.Font"), System.Drawing.Font)
        Me.lblFix01.Image = CType(resources.GetObject("lblFix01.Image"), System.Drawing.Image)
        Me.lblFix01.ImageAlign = CType(resources.GetObject("lblFix01.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix01.ImageIndex = CType(resources.GetObject("lblFix01.ImageIndex"), Integer)
        Me.lblFix01.ImeMode = CType(resources.GetObject("lblFix01.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix01.Location = CType(resources.GetObject("lblFix01.Location"), System.Drawing.Point)
        Me.lblFix01.Name = "lblFix01"
        Me.lblFix01.RightToLeft = CType(resources.GetObject("lblFix01.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix01.Size = CType(resources.GetObject("lblFix01.Size"), System.Drawing.Size)
        Me.lblFix01.TabIndex = CType(resources.GetObject("lblFix01.TabIndex"), Integer)
        Me.lblFix01.Text = resources.GetString("lblFix01.Text")
        Me.lblFix01.TextAlign = CType(resources.GetObject("lblFix01.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix01.Visible = CType(resources.GetObject("lblFix01.Visible"), Boolean)
        '
        'dlgPrnPrev
        '
        Me.dlgPrnPrev.AccessibleDescription = resources.GetString("dlgPrnPrev.AccessibleDescription")
        Me.dlgPrnPrev.AccessibleName = resources.GetString("dlgPrnPrev.AccessibleName")
        Me.dlgPrnPrev.Anchor = CType(resources.GetObject("dlgPrnPrev.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dlgPrnPrev.AutoScaleBaseSize = CType(resources.GetObject("dlgPrnPrev.AutoScaleBaseSize"), System.Drawing.Size)
        Me.dlgPrnPrev.AutoScroll = CType(resources.GetObject("dlgPrnPrev.AutoScroll"), Boolean)
        Me.dlgPrnPrev.AutoScrollMargin = CType(resources.GetObject("dlgPrnPrev.AutoScrollMargin"), System.Drawing.Size)
        Me.dlgPrnPrev.AutoScrollMinSize = CType(resources.GetObject("dlgPrnPrev.AutoScrollMinSize"), System.Drawing.Size)
        Me.dlgPrnPrev.BackgroundImage = CType(resources.GetObject("dlgPrnPrev.BackgroundImage"), System.Drawing.Image)
        Me.dlgPrnPrev.ClientSize = CType(resources.GetObject("dlgPrnPrev.ClientSize"), System.Drawing.Size)
        Me.dlgPrnPrev.Dock = CType(resources.GetObject("dlgPrnPrev.Dock"), System.Windows.Forms.DockStyle)
        Me.dlgPrnPrev.Enabled = CType(resources.GetObject("dlgPrnPrev.Enabled"), Boolean)
        Me.dlgPrnPrev.Font = CType(resources.GetObject("dlgPrnPrev.Font"), System.Drawing.Font)
        Me.dlgPrnPrev.Icon = CType(resources.GetObject("dlgPrnPrev.Icon"), System.Drawing.Icon)
        Me.dlgPrnPrev.ImeMode = CType(resources.GetObject("dlgPrnPrev.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dlgPrnPrev.Location = CType(resources.GetObject("dlgPrnPrev.Location1"), System.Drawing.Point)
        Me.dlgPrnPrev.MaximumSize = CType(resources.GetObject("dlgPrnPrev.MaximumSize"), System.Drawing.Size)
        Me.dlgPrnPrev.MinimumSize = CType(resources.GetObject("dlgPrnPrev.MinimumSize"), System.Drawing.Size)
        Me.dlgPrnPrev.Name = "dlgPrnPrev"
        Me.dlgPrnPrev.RightToLeft = CType(resources.GetObject("dlgPrnPrev.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dlgPrnPrev.StartPosition = CType(resources.GetObject("dlgPrnPrev.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.dlgPrnPrev.Text = resources.GetString("dlgPrnPrev.Text")
        Me.dlgPrnPrev.TransparencyKey = System.Drawing.Color.Empty
        Me.dlgPrnPrev.Visible = CType(resources.GetObject("dlgPrnPrev.Visible"), Boolean)
        '
        'frmSetPrint
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.grpBoxOpt2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.grpBoxOpt1)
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
        Me.Name = "frmSetPrint"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.grpBoxOpt1.ResumeLayout(False)
        Me.grpBoxOpt4.ResumeLayout(False)
        Me.grpBoxOpt3.ResumeLayout(False)
        Me.grpBoxOpt2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
