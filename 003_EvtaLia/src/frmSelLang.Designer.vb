Option Strict Off
Option Explicit On
Partial Class frmSelLang
#Region "Windows フォーム デザイナによって生成されたコード "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSelLang))
        Me.grpBoxLang = New System.Windows.Forms.GroupBox
        Me.rdbLang6 = New System.Windows.Forms.RadioButton
        Me.rdbLang3 = New System.Windows.Forms.RadioButton
        Me.rdbLang5 = New System.Windows.Forms.RadioButton
        Me.rdbLang4 = New System.Windows.Forms.RadioButton
        Me.rdbLang2 = New System.Windows.Forms.RadioButton
        Me.rdbLang1 = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.tmrChg = New System.Windows.Forms.Timer(Me.components)
        Me.grpBoxLang.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpBoxLang
        '
        Me.grpBoxLang.AccessibleDescription = resources.GetString("grpBoxLang.AccessibleDescription")
        Me.grpBoxLang.AccessibleName = resources.GetString("grpBoxLang.AccessibleName")
        Me.grpBoxLang.Anchor = CType(resources.GetObject("grpBoxLang.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBoxLang.BackgroundImage = CType(resources.GetObject("grpBoxLang.BackgroundImage"), System.Drawing.Image)
        Me.grpBoxLang.Controls.Add(Me.rdbLang6)
        Me.grpBoxLang.Controls.Add(Me.rdbLang3)
        Me.grpBoxLang.Controls.Add(Me.rdbLang5)
        Me.grpBoxLang.Controls.Add(Me.rdbLang4)
        Me.grpBoxLang.Controls.Add(Me.rdbLang2)
        Me.grpBoxLang.Controls.Add(Me.rdbLang1)
        Me.grpBoxLang.Dock = CType(resources.GetObject("grpBoxLang.Dock"), System.Windows.Forms.DockStyle)
        Me.grpBoxLang.Enabled = CType(resources.GetObject("grpBoxLang.Enabled"), Boolean)
        Me.grpBoxLang.Font = CType(resources.GetObject("grpBoxLang.Font"), System.Drawing.Font)
        Me.grpBoxLang.ImeMode = CType(resources.GetObject("grpBoxLang.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpBoxLang.Location = CType(resources.GetObject("grpBoxLang.Location"), System.Drawing.Point)
        Me.grpBoxLang.Name = "grpBoxLang"
        Me.grpBoxLang.RightToLeft = CType(resources.GetObject("grpBoxLang.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpBoxLang.Size = CType(resources.GetObject("grpBoxLang.Size"), System.Drawing.Size)
        Me.grpBoxLang.TabIndex = CType(resources.GetObject("grpBoxLang.TabIndex"), Integer)
        Me.grpBoxLang.TabStop = False
        Me.grpBoxLang.Text = resources.GetString("grpBoxLang.Text")
        Me.grpBoxLang.Visible = CType(resources.GetObject("grpBoxLang.Visible"), Boolean)
        '
        'rdbLang6
        '
        Me.rdbLang6.AccessibleDescription = resources.GetString("rdbLang6.AccessibleDescription")
        Me.rdbLang6.AccessibleName = resources.GetString("rdbLang6.AccessibleName")
        Me.rdbLang6.Anchor = CType(resources.GetObject("rdbLang6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdbLang6.Appearance = CType(resources.GetObject("rdbLang6.Appearance"), System.Windows.Forms.Appearance)
        Me.rdbLang6.BackgroundImage = CType(resources.GetObject("rdbLang6.BackgroundImage"), System.Drawing.Image)
        Me.rdbLang6.CheckAlign = CType(resources.GetObject("rdbLang6.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang6.Dock = CType(resources.GetObject("rdbLang6.Dock"), System.Windows.Forms.DockStyle)
        Me.rdbLang6.Enabled = CType(resources.GetObject("rdbLang6.Enabled"), Boolean)
        Me.rdbLang6.FlatStyle = CType(resources.GetObject("rdbLang6.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdbLang6.Font = CType(resources.GetObject("rdbLang6.Font"), System.Drawing.Font)
        Me.rdbLang6.Image = CType(resources.GetObject("rdbLang6.Image"), System.Drawing.Image)
        Me.rdbLang6.ImageAlign = CType(resources.GetObject("rdbLang6.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang6.ImageIndex = CType(resources.GetObject("rdbLang6.ImageIndex"), Integer)
        Me.rdbLang6.ImeMode = CType(resources.GetObject("rdbLang6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdbLang6.Location = CType(resources.GetObject("rdbLang6.Location"), System.Drawing.Point)
        Me.rdbLang6.Name = "rdbLang6"
        Me.rdbLang6.RightToLeft = CType(resources.GetObject("rdbLang6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdbLang6.Size = CType(resources.GetObject("rdbLang6.Size"), System.Drawing.Size)
        Me.rdbLang6.TabIndex = CType(resources.GetObject("rdbLang6.TabIndex"), Integer)
        Me.rdbLang6.Text = resources.GetString("rdbLang6.Text")
        Me.rdbLang6.TextAlign = CType(resources.GetObject("rdbLang6.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang6.Visible = CType(resources.GetObject("rdbLang6.Visible"), Boolean)
        '
        'rdbLang3
        '
        Me.rdbLang3.AccessibleDescription = resources.GetString("rdbLang3.AccessibleDescription")
        Me.rdbLang3.AccessibleName = resources.GetString("rdbLang3.AccessibleName")
        Me.rdbLang3.Anchor = CType(resources.GetObject("rdbLang3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdbLang3.Appearance = CType(resources.GetObject("rdbLang3.Appearance"), System.Windows.Forms.Appearance)
        Me.rdbLang3.BackgroundImage = CType(resources.GetObject("rdbLang3.BackgroundImage"), System.Drawing.Image)
        Me.rdbLang3.CheckAlign = CType(resources.GetObject("rdbLang3.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang3.Dock = CType(resources.GetObject("rdbLang3.Dock"), System.Windows.Forms.DockStyle)
        Me.rdbLang3.Enabled = CType(resources.GetObject("rdbLang3.Enabled"), Boolean)
        Me.rdbLang3.FlatStyle = CType(resources.GetObject("rdbLang3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdbLang3.Font = CType(resources.GetObject("rdbLang3.Font"), System.Drawing.Font)
        Me.rdbLang3.Image = CType(resources.GetObject("rdbLang3.Image"), System.Drawing.Image)
        Me.rdbLang3.ImageAlign = CType(resources.GetObject("rdbLang3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang3.ImageIndex = CType(resources.GetObject("rdbLang3.ImageIndex"), Integer)
        Me.rdbLang3.ImeMode = CType(resources.GetObject("rdbLang3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdbLang3.Location = CType(resources.GetObject("rdbLang3.Location"), System.Drawing.Point)
        Me.rdbLang3.Name = "rdbLang3"
        Me.rdbLang3.RightToLeft = CType(resources.GetObject("rdbLang3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdbLang3.Size = CType(resources.GetObject("rdbLang3.Size"), System.Drawing.Size)
        Me.rdbLang3.TabIndex = CType(resources.GetObject("rdbLang3.TabIndex"), Integer)
        Me.rdbLang3.Text = resources.GetString("rdbLang3.Text")
        Me.rdbLang3.TextAlign = CType(resources.GetObject("rdbLang3.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang3.Visible = CType(resources.GetObject("rdbLang3.Visible"), Boolean)
        '
        'rdbLang5
        '
        Me.rdbLang5.AccessibleDescription = resources.GetString("rdbLang5.AccessibleDescription")
        Me.rdbLang5.AccessibleName = resources.GetString("rdbLang5.AccessibleName")
        Me.rdbLang5.Anchor = CType(resources.GetObject("rdbLang5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdbLang5.Appearance = CType(resources.GetObject("rdbLang5.Appearance"), System.Windows.Forms.Appearance)
        Me.rdbLang5.BackgroundImage = CType(resources.GetObject("rdbLang5.BackgroundImage"), System.Drawing.Image)
        Me.rdbLang5.CheckAlign = CType(resources.GetObject("rdbLang5.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang5.Dock = CType(resources.GetObject("rdbLang5.Dock"), System.Windows.Forms.DockStyle)
        Me.rdbLang5.Enabled = CType(resources.GetObject("rdbLang5.Enabled"), Boolean)
        Me.rdbLang5.FlatStyle = CType(resources.GetObject("rdbLang5.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdbLang5.Font = CType(resources.GetObject("rdbLang5.Font"), System.Drawing.Font)
        Me.rdbLang5.Image = CType(resources.GetObject("rdbLang5.Image"), System.Drawing.Image)
        Me.rdbLang5.ImageAlign = CType(resources.GetObject("rdbLang5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang5.ImageIndex = CType(resources.GetObject("rdbLang5.ImageIndex"), Integer)
        Me.rdbLang5.ImeMode = CType(resources.GetObject("rdbLang5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdbLang5.Location = CType(resources.GetObject("rdbLang5.Location"), System.Drawing.Point)
        Me.rdbLang5.Name = "rdbLang5"
        Me.rdbLang5.RightToLeft = CType(resources.GetObject("rdbLang5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdbLang5.Size = CType(resources.GetObject("rdbLang5.Size"), System.Drawing.Size)
        Me.rdbLang5.TabIndex = CType(resources.GetObject("rdbLang5.TabIndex"), Integer)
        Me.rdbLang5.Text = resources.GetString("rdbLang5.Text")
        Me.rdbLang5.TextAlign = CType(resources.GetObject("rdbLang5.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang5.Visible = CType(resources.GetObject("rdbLang5.Visible"), Boolean)
        '
        'rdbLang4
        '
        Me.rdbLang4.AccessibleDescription = resources.GetString("rdbLang4.AccessibleDescription")
        Me.rdbLang4.AccessibleName = resources.GetString("rdbLang4.AccessibleName")
        Me.rdbLang4.Anchor = CType(resources.GetObject("rdbLang4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdbLang4.Appearance = CType(resources.GetObject("rdbLang4.Appearance"), System.Windows.Forms.Appearance)
        Me.rdbLang4.BackgroundImage = CType(resources.GetObject("rdbLang4.BackgroundImage"), System.Drawing.Image)
        Me.rdbLang4.CheckAlign = CType(resources.GetObject("rdbLang4.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang4.Dock = CType(resources.GetObject("rdbLang4.Dock"), System.Windows.Forms.DockStyle)
        Me.rdbLang4.Enabled = CType(resources.GetObject("rdbLang4.Enabled"), Boolean)
        Me.rdbLang4.FlatStyle = CType(resources.GetObject("rdbLang4.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdbLang4.Font = CType(resources.GetObject("rdbLang4.Font"), System.Drawing.Font)
        Me.rdbLang4.Image = CType(resources.GetObject("rdbLang4.Image"), System.Drawing.Image)
        Me.rdbLang4.ImageAlign = CType(resources.GetObject("rdbLang4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang4.ImageIndex = CType(resources.GetObject("rdbLang4.ImageIndex"), Integer)
        Me.rdbLang4.ImeMode = CType(resources.GetObject("rdbLang4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdbLang4.Location = CType(resources.GetObject("rdbLang4.Location"), System.Drawing.Point)
        Me.rdbLang4.Name = "rdbLang4"
        Me.rdbLang4.RightToLeft = CType(resources.GetObject("rdbLang4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdbLang4.Size = CType(resources.GetObject("rdbLang4.Size"), System.Drawing.Size)
        Me.rdbLang4.TabIndex = CType(resources.GetObject("rdbLang4.TabIndex"), Integer)
        Me.rdbLang4.Text = resources.GetString("rdbLang4.Text")
        Me.rdbLang4.TextAlign = CType(resources.GetObject("rdbLang4.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang4.Visible = CType(resources.GetObject("rdbLang4.Visible"), Boolean)
        '
        'rdbLang2
        '
        Me.rdbLang2.AccessibleDescription = resources.GetString("rdbLang2.AccessibleDescription")
        Me.rdbLang2.AccessibleName = resources.GetString("rdbLang2.AccessibleName")
        Me.rdbLang2.Anchor = CType(resources.GetObject("rdbLang2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdbLang2.Appearance = CType(resources.GetObject("rdbLang2.Appearance"), System.Windows.Forms.Appearance)
        Me.rdbLang2.BackgroundImage = CType(resources.GetObject("rdbLang2.BackgroundImage"), System.Drawing.Image)
        Me.rdbLang2.CheckAlign = CType(resources.GetObject("rdbLang2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang2.Dock = CType(resources.GetObject("rdbLang2.Dock"), System.Windows.Forms.DockStyle)
        Me.rdbLang2.Enabled = CType(resources.GetObject("rdbLang2.Enabled"), Boolean)
        Me.rdbLang2.FlatStyle = CType(resources.GetObject("rdbLang2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdbLang2.Font = CType(resources.GetObject("rdbLang2.Font"), System.Drawing.Font)
        Me.rdbLang2.Image = CType(resources.GetObject("rdbLang2.Image"), System.Drawing.Image)
        Me.rdbLang2.ImageAlign = CType(resources.GetObject("rdbLang2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang2.ImageIndex = CType(resources.GetObject("rdbLang2.ImageIndex"), Integer)
        Me.rdbLang2.ImeMode = CType(resources.GetObject("rdbLang2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdbLang2.Location = CType(resources.GetObject("rdbLang2.Location"), System.Drawing.Point)
        Me.rdbLang2.Name = "rdbLang2"
        Me.rdbLang2.RightToLeft = CType(resources.GetObject("rdbLang2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdbLang2.Size = CType(resources.GetObject("rdbLang2.Size"), System.Drawing.Size)
        Me.rdbLang2.TabIndex = CType(resources.GetObject("rdbLang2.TabIndex"), Integer)
        Me.rdbLang2.Text = resources.GetString("rdbLang2.Text")
        Me.rdbLang2.TextAlign = CType(resources.GetObject("rdbLang2.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang2.Visible = CType(resources.GetObject("rdbLang2.Visible"), Boolean)
        '
        'rdbLang1
        '
        Me.rdbLang1.AccessibleDescription = resources.GetString("rdbLang1.AccessibleDescription")
        Me.rdbLang1.AccessibleName = resources.GetString("rdbLang1.AccessibleName")
        Me.rdbLang1.Anchor = CType(resources.GetObject("rdbLang1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdbLang1.Appearance = CType(resources.GetObject("rdbLang1.Appearance"), System.Windows.Forms.Appearance)
        Me.rdbLang1.BackgroundImage = CType(resources.GetObject("rdbLang1.BackgroundImage"), System.Drawing.Image)
        Me.rdbLang1.CheckAlign = CType(resources.GetObject("rdbLang1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang1.Dock = CType(resources.GetObject("rdbLang1.Dock"), System.Windows.Forms.DockStyle)
        Me.rdbLang1.Enabled = CType(resources.GetObject("rdbLang1.Enabled"), Boolean)
        Me.rdbLang1.FlatStyle = CType(resources.GetObject("rdbLang1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdbLang1.Font = CType(resources.GetObject("rdbLang1.Font"), System.Drawing.Font)
        Me.rdbLang1.Image = CType(resources.GetObject("rdbLang1.Image"), System.Drawing.Image)
        Me.rdbLang1.ImageAlign = CType(resources.GetObject("rdbLang1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang1.ImageIndex = CType(resources.GetObject("rdbLang1.ImageIndex"), Integer)
        Me.rdbLang1.ImeMode = CType(resources.GetObject("rdbLang1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdbLang1.Location = CType(resources.GetObject("rdbLang1.Location"), System.Drawing.Point)
        Me.rdbLang1.Name = "rdbLang1"
        Me.rdbLang1.RightToLeft = CType(resources.GetObject("rdbLang1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdbLang1.Size = CType(resources.GetObject("rdbLang1.Size"), System.Drawing.Size)
        Me.rdbLang1.TabIndex = CType(resources.GetObject("rdbLang1.TabIndex"), Integer)
        Me.rdbLang1.Text = resources.GetString("rdbLang1.Text")
        Me.rdbLang1.TextAlign = CType(resources.GetObject("rdbLang1.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdbLang1.Visible = CType(resources.GetObject("rdbLang1.Visible"), Boolean)
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = resources.GetString("btnOK.AccessibleDescription")
        Me.btnOK.AccessibleName = resources.GetString("btnOK.AccessibleName")
        Me.btnOK.Anchor = CType(resources.GetObject("btnOK.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackgroundImage = CType(resources.GetObject("btnOK.BackgroundImage"), System.Drawing.Image)
        Me.btnOK.Dock = CType(resources.GetObject("btnOK.Dock"), System.Windows.Forms.DockStyle)
        Me.btnOK.Enabled = CType(resources.GetObject("btnOK.Enabled"), Boolean)
        Me.btnOK.FlatStyle = CType(resources.GetObject("btnOK.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnOK.Font = CType(resources.GetObject("btnOK.Font"), System.Drawing.Font)
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageAlign = CType(resources.GetObject("btnOK.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnOK.ImageIndex = CType(resources.GetObject("btnOK.ImageIndex"), Integer)
        Me.btnOK.ImeMode = CType(resources.GetObject("btnOK.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnOK.Location = CType(resources.GetObject("btnOK.Location"), System.Drawing.Point)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = CType(resources.GetObject("btnOK.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnOK.Size = CType(resources.GetObject("btnOK.Size"), System.Drawing.Size)
        Me.btnOK.TabIndex = CType(resources.GetObject("btnOK.TabIndex"), Integer)
        Me.btnOK.Text = resources.GetString("btnOK.Text")
        Me.btnOK.TextAlign = CType(resources.GetObject("btnOK.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnOK.Visible = CType(resources.GetObject("btnOK.Visible"), Boolean)
        '
        'tmrChg
        '
        Me.tmrChg.Interval = 3000
        '
        'frmSelLang
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpBoxLang)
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
        Me.Name = "frmSelLang"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.grpBoxLang.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents grpBoxLang As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents rdbLang2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbLang6 As System.Windows.Forms.RadioButton
    Friend WithEvents tmrChg As System.Windows.Forms.Timer
    Friend WithEvents rdbLang1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbLang5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbLang3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbLang4 As System.Windows.Forms.RadioButton
#End Region 
End Class
