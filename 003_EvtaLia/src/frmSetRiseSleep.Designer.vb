Partial Class frmSetRiseSleep
    Inherits System.Windows.Forms.Form

    'Form 은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '[Windows Form 디자이너]에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 [Windows Form 디자이너]에 필요합니다.
    '[Windows Form 디자이너]를 사용하여 수정하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbSel1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbSel2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbSel3 As System.Windows.Forms.RadioButton
    Friend WithEvents lblRise As System.Windows.Forms.Label
    Friend WithEvents lblSleep As System.Windows.Forms.Label
    Friend WithEvents lblFix1 As System.Windows.Forms.Label
    Friend WithEvents lblFix2 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cmbHH1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHH2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMM1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMM2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblData21 As System.Windows.Forms.Label
    Friend WithEvents lblData11 As System.Windows.Forms.Label
    Friend WithEvents lblData12 As System.Windows.Forms.Label
    Friend WithEvents lblData22 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSetRiseSleep))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblData22 = New System.Windows.Forms.Label
        Me.lblData12 = New System.Windows.Forms.Label
        Me.lblFix2 = New System.Windows.Forms.Label
        Me.lblFix1 = New System.Windows.Forms.Label
        Me.lblSleep = New System.Windows.Forms.Label
        Me.lblRise = New System.Windows.Forms.Label
        Me.cmbMM2 = New System.Windows.Forms.ComboBox
        Me.cmbMM1 = New System.Windows.Forms.ComboBox
        Me.cmbHH2 = New System.Windows.Forms.ComboBox
        Me.cmbHH1 = New System.Windows.Forms.ComboBox
        Me.lblData21 = New System.Windows.Forms.Label
        Me.lblData11 = New System.Windows.Forms.Label
        Me.rdbSel3 = New System.Windows.Forms.RadioButton
        Me.rdbSel2 = New System.Windows.Forms.RadioButton
        Me.rdbSel1 = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.lblData22)
        Me.GroupBox1.Controls.Add(Me.lblData12)
        Me.GroupBox1.Controls.Add(Me.lblFix2)
        Me.GroupBox1.Controls.Add(Me.lblFix1)
        Me.GroupBox1.Controls.Add(Me.lblSleep)
        Me.GroupBox1.Controls.Add(Me.lblRise)
        Me.GroupBox1.Controls.Add(Me.cmbMM2)
        Me.GroupBox1.Controls.Add(Me.cmbMM1)
        Me.GroupBox1.Controls.Add(Me.cmbHH2)
        Me.GroupBox1.Controls.Add(Me.cmbHH1)
        Me.GroupBox1.Controls.Add(Me.lblData21)
        Me.GroupBox1.Controls.Add(Me.lblData11)
        Me.GroupBox1.Controls.Add(Me.rdbSel3)
        Me.GroupBox1.Controls.Add(Me.rdbSel2)
        Me.GroupBox1.Controls.Add(Me.rdbSel1)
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
        '
        'lblData22
        '
        Me.lblData22.AccessibleDescription = resources.GetString("lblData22.AccessibleDescription")
        Me.lblData22.AccessibleName = resources.GetString("lblData22.AccessibleName")
        Me.lblData22.Anchor = CType(resources.GetObject("lblData22.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblData22.AutoSize = CType(resources.GetObject("lblData22.AutoSize"), Boolean)
        Me.lblData22.Dock = CType(resources.GetObject("lblData22.Dock"), System.Windows.Forms.DockStyle)
        Me.lblData22.Enabled = CType(resources.GetObject("lblData22.Enabled"), Boolean)
        Me.lblData22.Font = CType(resources.GetObject("lblData22.Font"), System.Drawing.Font)
        Me.lblData22.Image = CType(resources.GetObject("lblData22.Image"), System.Drawing.Image)
        Me.lblData22.ImageAlign = CType(resources.GetObject("lblData22.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblData22.ImageIndex = CType(resources.GetObject("lblData22.ImageIndex"), Integer)
        Me.lblData22.ImeMode = CType(resources.GetObject("lblData22.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblData22.Location = CType(resources.GetObject("lblData22.Location"), System.Drawing.Point)
        Me.lblData22.Name = "lblData22"
        Me.lblData22.RightToLeft = CType(resources.GetObject("lblData22.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblData22.Size = CType(resources.GetObject("lblData22.Size"), System.Drawing.Size)
        Me.lblData22.TabIndex = CType(resources.GetObject("lblData22.TabIndex"), Integer)
        Me.lblData22.Text = resources.GetString("lblData22.Text")
        Me.lblData22.TextAlign = CType(resources.GetObject("lblData22.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblData22.Visible = CType(resources.GetObject("lblData22.Visible"), Boolean)
        '
        'lblData12
        '
        Me.lblData12.AccessibleDescription = resources.GetString("lblData12.AccessibleDescription")
        Me.lblData12.AccessibleName = resources.GetString("lblData12.AccessibleName")
        Me.lblData12.Anchor = CType(resources.GetObject("lblData12.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblData12.AutoSize = CType(resources.GetObject("lblData12.AutoSize"), Boolean)
        Me.lblData12.Dock = CType(resources.GetObject("lblData12.Dock"), System.Windows.Forms.DockStyle)
        Me.lblData12.Enabled = CType(resources.GetObject("lblData12.Enabled"), Boolean)
        Me.lblData12.Font = CType(resources.GetObject("lblData12.Font"), System.Drawing.Font)
        Me.lblData12.Image = CType(resources.GetObject("lblData12.Image"), System.Drawing.Image)
        Me.lblData12.ImageAlign = CType(resources.GetObject("lblData12.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblData12.ImageIndex = CType(resources.GetObject("lblData12.ImageIndex"), Integer)
        Me.lblData12.ImeMode = CType(resources.GetObject("lblData12.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblData12.Location = CType(resources.GetObject("lblData12.Location"), System.Drawing.Point)
        Me.lblData12.Name = "lblData12"
        Me.lblData12.RightToLeft = CType(resources.GetObject("lblData12.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblData12.Size = CType(resources.GetObject("lblData12.Size"), System.Drawing.Size)
        Me.lblData12.TabIndex = CType(resources.GetObject("lblData12.TabIndex"), Integer)
        Me.lblData12.Text = resources.GetString("lblData12.Text")
        Me.lblData12.TextAlign = CType(resources.GetObject("lblData12.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblData12.Visible = CType(resources.GetObject("lblData12.Visible"), Boolean)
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
        'lblSleep
        '
        Me.lblSleep.AccessibleDescription = resources.GetString("lblSleep.AccessibleDescription")
        Me.lblSleep.AccessibleName = resources.GetString("lblSleep.AccessibleName")
        Me.lblSleep.Anchor = CType(resources.GetObject("lblSleep.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblSleep.AutoSize = CType(resources.GetObject("lblSleep.AutoSize"), Boolean)
        Me.lblSleep.Dock = CType(resources.GetObject("lblSleep.Dock"), System.Windows.Forms.DockStyle)
        Me.lblSleep.Enabled = CType(resources.GetObject("lblSleep.Enabled"), Boolean)
        Me.lblSleep.Font = CType(resources.GetObject("lblSleep.Font"), System.Drawing.Font)
        Me.lblSleep.Image = CType(resources.GetObject("lblSleep.Image"), System.Drawing.Image)
        Me.lblSleep.ImageAlign = CType(resources.GetObject("lblSleep.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblSleep.ImageIndex = CType(resources.GetObject("lblSleep.ImageIndex"), Integer)
        Me.lblSleep.ImeMode = CType(resources.GetObject("lblSleep.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblSleep.Location = CType(resources.GetObject("lblSleep.Location"), System.Drawing.Point)
        Me.lblSleep.Name = "lblSleep"
        Me.lblSleep.RightToLeft = CType(resources.GetObject("lblSleep.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblSleep.Size = CType(resources.GetObject("lblSleep.Size"), System.Drawing.Size)
        Me.lblSleep.TabIndex = CType(resources.GetObject("lblSleep.TabIndex"), Integer)
        Me.lblSleep.Text = resources.GetString("lblSleep.Text")
        Me.lblSleep.TextAlign = CType(resources.GetObject("lblSleep.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblSleep.Visible = CType(resources.GetObject("lblSleep.Visible"), Boolean)
        '
        'lblRise
        '
        Me.lblRise.AccessibleDescription = resources.GetString("lblRise.AccessibleDescription")
        Me.lblRise.AccessibleName = resources.GetString("lblRise.AccessibleName")
        Me.lblRise.Anchor = CType(resources.GetObject("lblRise.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblRise.AutoSize = CType(resources.GetObject("lblRise.AutoSize"), Boolean)
        Me.lblRise.Dock = CType(resources.GetObject("lblRise.Dock"), System.Windows.Forms.DockStyle)
        Me.lblRise.Enabled = CType(resources.GetObject("lblRise.Enabled"), Boolean)
        Me.lblRise.Font = CType(resources.GetObject("lblRise.Font"), System.Drawing.Font)
        Me.lblRise.Image = CType(resources.GetObject("lblRise.Image"), System.Drawing.Image)
        Me.lblRise.ImageAlign = CType(resources.GetObject("lblRise.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblRise.ImageIndex = CType(resources.GetObject("lblRise.ImageIndex"), Integer)
        Me.lblRise.ImeMode = CType(resources.GetObject("lblRise.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblRise.Location = CType(resources.GetObject("lblRise.Location"), System.Drawing.Point)
        Me.lblRise.Name = "lblRise"
        Me.lblRise.RightToLeft = CType(resources.GetObject("lblRise.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblRise.Size = CType(resources.GetObject("lblRise.Size"), System.Drawing.Size)
        Me.lblRise.TabIndex = CType(resources.GetObject("lblRise.TabIndex"), Integer)
        Me.lblRise.Text = resources.GetString("lblRise.Text")
        Me.lblRise.TextAlign = CType(resources.GetObject("lblRise.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblRise.Visible = CType(resources.GetObject("lblRise.Visible"), Boolean)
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
        Me.cmbMM2.Items.AddRange(New Object() {resources.GetString("cmbMM2.Items"), resources.GetString("cmbMM2.Items1"), resources.GetString("cmbMM2.Items2"), resources.GetString("cmbMM2.Items3"), resources.GetString("cmbMM2.Items4"), resources.GetString("cmbMM2.Items5"), resources.GetString("cmbMM2.Items6"), resources.GetString("cmbMM2.Items7"), resources.GetString("cmbMM2.Items8"), resources.GetString("cmbMM2.Items9"), resources.GetString("cmbMM2.Items10"), resources.GetString("cmbMM2.Items11"), resources.GetString("cmbMM2.Items12"), resources.GetString("cmbMM2.Items13"), resources.GetString("cmbMM2.Items14"), resources.GetString("cmbMM2.Items15"), resources.GetString("cmbMM2.Items16"), resources.GetString("cmbMM2.Items17"), resources.GetString("cmbMM2.Items18"), resources.GetString("cmbMM2.Items19"), resources.GetString("cmbMM2.Items20"), resources.GetString("cmbMM2.Items21"), resources.GetString("cmbMM2.Items22"), resources.GetString("cmbMM2.Items23"), resources.GetString("cmbMM2.Items24"), resources.GetString("cmbMM2.Items25"), resources.GetString("cmbMM2.Items26"), resources.GetString("cmbMM2.Items27"), resources.GetString("cmbMM2.Items28"), resources.GetString("cmbMM2.Items29"), resources.GetString("cmbMM2.Items30"), resources.GetString("cmbMM2.Items31"), resources.GetString("cmbMM2.Items32"), resources.GetString("cmbMM2.Items33"), resources.GetString("cmbMM2.Items34"), resources.GetString("cmbMM2.Items35"), resources.GetString("cmbMM2.Items36"), resources.GetString("cmbMM2.Items37"), resources.GetString("cmbMM2.Items38"), resources.GetString("cmbMM2.Items39"), resources.GetString("cmbMM2.Items40"), resources.GetString("cmbMM2.Items41"), resources.GetString("cmbMM2.Items42"), resources.GetString("cmbMM2.Items43"), resources.GetString("cmbMM2.Items44"), resources.GetString("cmbMM2.Items45"), resources.GetString("cmbMM2.Items46"), resources.GetString("cmbMM2.Items47"), resources.GetString("cmbMM2.Items48"), resources.GetString("cmbMM2.Items49"), resources.GetString("cmbMM2.Items50"), resources.GetString("cmbMM2.Items51"), resources.GetString("cmbMM2.Items52"), resources.GetString("cmbMM2.Items53"), resources.GetString("cmbMM2.Items54"), resources.GetString("cmbMM2.Items55"), resources.GetString("cmbMM2.Items56"), resources.GetString("cmbMM2.Items57"), resources.GetString("cmbMM2.Items58"), resources.GetString("cmbMM2.Items59")})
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
        Me.cmbMM1.Items.AddRange(New Object() {resources.GetString("cmbMM1.Items"), resources.GetString("cmbMM1.Items1"), resources.GetString("cmbMM1.Items2"), resources.GetString("cmbMM1.Items3"), resources.GetString("cmbMM1.Items4"), resources.GetString("cmbMM1.Items5"), resources.GetString("cmbMM1.Items6"), resources.GetString("cmbMM1.Items7"), resources.GetString("cmbMM1.Items8"), resources.GetString("cmbMM1.Items9"), resources.GetString("cmbMM1.Items10"), resources.GetString("cmbMM1.Items11"), resources.GetString("cmbMM1.Items12"), resources.GetString("cmbMM1.Items13"), resources.GetString("cmbMM1.Items14"), resources.GetString("cmbMM1.Items15"), resources.GetString("cmbMM1.Items16"), resources.GetString("cmbMM1.Items17"), resources.GetString("cmbMM1.Items18"), resources.GetString("cmbMM1.Items19"), resources.GetString("cmbMM1.Items20"), resources.GetString("cmbMM1.Items21"), resources.GetString("cmbMM1.Items22"), resources.GetString("cmbMM1.Items23"), resources.GetString("cmbMM1.Items24"), resources.GetString("cmbMM1.Items25"), resources.GetString("cmbMM1.Items26"), resources.GetString("cmbMM1.Items27"), resources.GetString("cmbMM1.Items28"), resources.GetString("cmbMM1.Items29"), resources.GetString("cmbMM1.Items30"), resources.GetString("cmbMM1.Items31"), resources.GetString("cmbMM1.Items32"), resources.GetString("cmbMM1.Items33"), resources.GetString("cmbMM1.Items34"), resources.GetString("cmbMM1.Items35"), resources.GetString("cmbMM1.Items36"), resources.GetString("cmbMM1.Items37"), resources.GetString("cmbMM1.Items38"), resources.GetString("cmbMM1.Items39"), resources.GetString("cmbMM1.Items40"), resources.GetString("cmbMM1.Items41"), resources.GetString("cmbMM1.Items42"), resources.GetString("cmbMM1.Items43"), resources.GetString("cmbMM1.Items44"), resources.GetString("cmbMM1.Items45"), resources.GetString("cmbMM1.Items46"), resources.GetString("cmbMM1.Items47"), resources.GetString("cmbMM1.Items48"), resources.GetString("cmbMM1.Items49"), resources.GetString("cmbMM1.Items50"), resources.GetString("cmbMM1.Items51"), resources.GetString("cmbMM1.Items52"), resources.GetString("cmbMM1.Items53"), resources.GetString("cmbMM1.Items54"), resources.GetString("cmbMM1.Items55"), resources.GetString("cmbMM1.Items56"), resources.GetString("cmbMM1.Items57"), resources.GetString("cmbMM1.Items58"), resources.GetString("cmbMM1.Items59")})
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
        Me.cmbHH2.Items.AddRange(New Object() {resources.GetString("cmbHH2.Items"), resources.GetString("cmbHH2.Items1"), resources.GetString("cmbHH2.Items2"), resources.GetString("cmbHH2.Items3"), resources.GetString("cmbHH2.Items4"), resources.GetString("cmbHH2.Items5"), resources.GetString("cmbHH2.Items6"), resources.GetString("cmbHH2.Items7"), resources.GetString("cmbHH2.Items8"), resources.GetString("cmbHH2.Items9"), resources.GetString("cmbHH2.Items10"), resources.GetString("cmbHH2.Items11"), resources.GetString("cmbHH2.Items12"), resources.GetString("cmbHH2.Items13"), resources.GetString("cmbHH2.Items14"), resources.GetString("cmbHH2.Items15"), resources.GetString("cmbHH2.Items16"), resources.GetString("cmbHH2.Items17"), resources.GetString("cmbHH2.Items18"), resources.GetString("cmbHH2.Items19"), resources.GetString("cmbHH2.Items20"), resources.GetString("cmbHH2.Items21"), resources.GetString("cmbHH2.Items22"), resources.GetString("cmbHH2.Items23")})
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
        Me.cmbHH1.Items.AddRange(New Object() {resources.GetString("cmbHH1.Items"), resources.GetString("cmbHH1.Items1"), resources.GetString("cmbHH1.Items2"), resources.GetString("cmbHH1.Items3"), resources.GetString("cmbHH1.Items4"), resources.GetString("cmbHH1.Items5"), resources.GetString("cmbHH1.Items6"), resources.GetString("cmbHH1.Items7"), resources.GetString("cmbHH1.Items8"), resources.GetString("cmbHH1.Items9"), resources.GetString("cmbHH1.Items10"), resources.GetString("cmbHH1.Items11"), resources.GetString("cmbHH1.Items12"), resources.GetString("cmbHH1.Items13"), resources.GetString("cmbHH1.Items14"), resources.GetString("cmbHH1.Items15"), resources.GetString("cmbHH1.Items16"), resources.GetString("cmbHH1.Items17"), resources.GetString("cmbHH1.Items18"), resources.GetString("cmbHH1.Items19"), resources.GetString("cmbHH1.Items20"), resources.GetString("cmbHH1.Items21"), resources.GetString("cmbHH1.Items22"), resources.GetString("cmbHH1.Items23")})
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
        'lblData21
        '
        Me.lblData21.AccessibleDescription = resources.GetString("lblData21.AccessibleDescription")
        Me.lblData21.AccessibleName = resources.GetString("lblData21.AccessibleName")
        Me.lblData21.Anchor = CType(resources.GetObject("lblData21.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblData21.AutoSize = CType(resources.GetObject("lblData21.AutoSize"), Boolean)
        Me.lblData21.Dock = CType(resources.GetObject("lblData21.Dock"), System.Windows.Forms.DockStyle)
        Me.lblData21.Enabled = CType(resources.GetObject("lblData21.Enabled"), Boolean)
        Me.lblData21.Font = CType(resources.GetObject("lblData21.Font"), System.Drawing.Font)
        Me.lblData21.Image = CType(resources.GetObject("lblData21.Image"), System.Drawing.Image)
        Me.lblData21.ImageAlign = CType(resources.GetObject("lblData21.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblData21.ImageIndex = CType(resources.GetObject("lblData21.ImageIndex"), Integer)
        Me.lblData21.ImeMode = CType(resources.GetObject("lblData21.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblData21.Location = CType(resources.GetObject("lblData21.Location"), System.Drawing.Point)
        Me.lblData21.Name = "lblData21"
        Me.lblData21.RightToLeft = CType(resources.GetObject("lblData21.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblData21.Size = CType(resources.GetObject("lblData21.Size"), System.Drawing.Size)
        Me.lblData21.TabIndex = CType(resources.GetObject("lblData21.TabIndex"), Integer)
        Me.lblData21.Text = resources.GetString("lblData21.Text")
        Me.lblData21.TextAlign = CType(resources.GetObject("lblData21.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblData21.Visible = CType(resources.GetObject("lblData21.Visible"), Boolean)
        '
        'lblData11
        '
        Me.lblData11.AccessibleDescription = resources.GetString("lblData11.AccessibleDescription")
        Me.lblData11.AccessibleName = resources.GetString("lblData11.AccessibleName")
        Me.lblData11.Anchor = CType(resources.GetObject("lblData11.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblData11.AutoSize = CType(resources.GetObject("lblData11.AutoSize"), Boolean)
        Me.lblData11.Dock = CType(resources.GetObject("lblData11.Dock"), System.Windows.Forms.DockStyle)
        Me.lblData11.Enabled = CType(resources.GetObject("lblData11.Enabled"), Boolean)
        Me.lblData11.Font = CType(resources.GetObject("lblData11.Font"), System.Drawing.Font)
        Me.lblData11.Image = CType(resources.GetObject("lblData11.Image"), System.Drawing.Image)
        Me.lblData11.ImageAlign = CType(resources.GetObject("lblData11.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblData11.ImageIndex = CType(resources.GetObject("lblData11.ImageIndex"), Integer)
        Me.lblData11.ImeMode = CType(resources.GetObject("lblData11.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblData11.Location = CType(resources.GetObject("lblData11.Location"), System.Drawing.Point)
        Me.lblData11.Name = "lblData11"
        Me.lblData11.RightToLeft = CType(resources.GetObject("lblData11.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblData11.Size = CType(resources.GetObject("lblData11.Size"), System.Drawing.Size)
        Me.lblData11.TabIndex = CType(resources.GetObject("lblData11.TabIndex"), Integer)
        Me.lblData11.Text = resources.GetString("lblData11.Text")
        Me.lblData11.TextAlign = CType(resources.GetObject("lblData11.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblData11.Visible = CType(resources.GetObject("lblData11.Visible"), Boolean)
        '
        'rdbSel3
        '
        Me.rdbSel3.AccessibleDescription = resources.GetString("rdbSel3.AccessibleDescription")
        Me.rdbSel3.AccessibleName = resources.GetString("rdbSel3.AccessibleName")
        Me.rdbSel3.Anchor = CType(resources.GetObject("rdbSel3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdbSel3.Appearance = CType(resources.GetObject("rdbSel3.Appearance"), System.Windows.Forms.Appearance)
        Me.rdbSel3.BackgroundImage = CType(resources.GetObject("rdbSel3.BackgroundImage"), System.Drawing.Image)
        Me.rdbSel3.CheckAlign = CType(resources.GetObject("rdbSel3.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdbSel3.Dock = CType(resources.GetObject("rdbSel3.Dock"), System.Windows.Forms.DockStyle)
        Me.rdbSel3.Enabled = CType(resources.GetObject("rdbSel3.Enabled"), Boolean)
        Me.rdbSel3.FlatStyle = CType(resources.GetObject("rdbSel3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdbSel3.Font = CType(resources.GetObject("rdbSel3.Font"), System.Drawing.Font)
        Me.rdbSel3.Image = CType(resources.GetObject("rdbSel3.Image"), System.Drawing.Image)
        Me.rdbSel3.ImageAlign = CType(resources.GetObject("rdbSel3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdbSel3.ImageIndex = CType(resources.GetObject("rdbSel3.ImageIndex"), Integer)
        Me.rdbSel3.ImeMode = CType(resources.GetObject("rdbSel3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdbSel3.Location = CType(resources.GetObject("rdbSel3.Location"), System.Drawing.Point)
        Me.rdbSel3.Name = "rdbSel3"
        Me.rdbSel3.RightToLeft = CType(resources.GetObject("rdbSel3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdbSel3.Size = CType(resources.GetObject("rdbSel3.Size"), System.Drawing.Size)
        Me.rdbSel3.TabIndex = CType(resources.GetObject("rdbSel3.TabIndex"), Integer)
        Me.rdbSel3.Text = resources.GetString("rdbSel3.Text")
        Me.rdbSel3.TextAlign = CType(resources.GetObject("rdbSel3.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdbSel3.Visible = CType(resources.GetObject("rdbSel3.Visible"), Boolean)
        '
        'rdbSel2
        '
        Me.rdbSel2.AccessibleDescription = resources.GetString("rdbSel2.AccessibleDescription")
        Me.rdbSel2.AccessibleName = resources.GetString("rdbSel2.AccessibleName")
        Me.rdbSel2.Anchor = CType(resources.GetObject("rdbSel2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdbSel2.Appearance = CType(resources.GetObject("rdbSel2.Appearance"), System.Windows.Forms.Appearance)
        Me.rdbSel2.BackgroundImage = CType(resources.GetObject("rdbSel2.BackgroundImage"), System.Drawing.Image)
        Me.rdbSel2.CheckAlign = CType(resources.GetObject("rdbSel2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdbSel2.Dock = CType(resources.GetObject("rdbSel2.Dock"), System.Windows.Forms.DockStyle)
        Me.rdbSel2.Enabled = CType(resources.GetObject("rdbSel2.Enabled"), Boolean)
        Me.rdbSel2.FlatStyle = CType(resources.GetObject("rdbSel2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdbSel2.Font = CType(resources.GetObject("rdbSel2.Font"), System.Drawing.Font)
        Me.rdbSel2.Image = CType(resources.GetObject("rdbSel2.Image"), System.Drawing.Image)
        Me.rdbSel2.ImageAlign = CType(resources.GetObject("rdbSel2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdbSel2.ImageIndex = CType(resources.GetObject("rdbSel2.ImageIndex"), Integer)
        Me.rdbSel2.ImeMode = CType(resources.GetObject("rdbSel2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdbSel2.Location = CType(resources.GetObject("rdbSel2.Location"), System.Drawing.Point)
        Me.rdbSel2.Name = "rdbSel2"
        Me.rdbSel2.RightToLeft = CType(resources.GetObject("rdbSel2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdbSel2.Size = CType(resources.GetObject("rdbSel2.Size"), System.Drawing.Size)
        Me.rdbSel2.TabIndex = CType(resources.GetObject("rdbSel2.TabIndex"), Integer)
        Me.rdbSel2.Text = resources.GetString("rdbSel2.Text")
        Me.rdbSel2.TextAlign = CType(resources.GetObject("rdbSel2.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdbSel2.Visible = CType(resources.GetObject("rdbSel2.Visible"), Boolean)
        '
        'rdbSel1
        '
        Me.rdbSel1.AccessibleDescription = resources.GetString("rdbSel1.AccessibleDescription")
        Me.rdbSel1.AccessibleName = resources.GetString("rdbSel1.AccessibleName")
        Me.rdbSel1.Anchor = CType(resources.GetObject("rdbSel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdbSel1.Appearance = CType(resources.GetObject("rdbSel1.Appearance"), System.Windows.Forms.Appearance)
        Me.rdbSel1.BackgroundImage = CType(resources.GetObject("rdbSel1.BackgroundImage"), System.Drawing.Image)
        Me.rdbSel1.CheckAlign = CType(resources.GetObject("rdbSel1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdbSel1.Dock = CType(resources.GetObject("rdbSel1.Dock"), System.Windows.Forms.DockStyle)
        Me.rdbSel1.Enabled = CType(resources.GetObject("rdbSel1.Enabled"), Boolean)
        Me.rdbSel1.FlatStyle = CType(resources.GetObject("rdbSel1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdbSel1.Font = CType(resources.GetObject("rdbSel1.Font"), System.Drawing.Font)
        Me.rdbSel1.Image = CType(resources.GetObject("rdbSel1.Image"), System.Drawing.Image)
        Me.rdbSel1.ImageAlign = CType(resources.GetObject("rdbSel1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdbSel1.ImageIndex = CType(resources.GetObject("rdbSel1.ImageIndex"), Integer)
        Me.rdbSel1.ImeMode = CType(resources.GetObject("rdbSel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdbSel1.Location = CType(resources.GetObject("rdbSel1.Location"), System.Drawing.Point)
        Me.rdbSel1.Name = "rdbSel1"
        Me.rdbSel1.RightToLeft = CType(resources.GetObject("rdbSel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdbSel1.Size = CType(resources.GetObject("rdbSel1.Size"), System.Drawing.Size)
        Me.rdbSel1.TabIndex = CType(resources.GetObject("rdbSel1.TabIndex"), Integer)
        Me.rdbSel1.Text = resources.GetString("rdbSel1.Text")
        Me.rdbSel1.TextAlign = CType(resources.GetObject("rdbSel1.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdbSel1.Visible = CType(resources.GetObject("rdbSel1.Visible"), Boolean)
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
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = resources.GetString("btnCancel.AccessibleDescription")
        Me.btnCancel.AccessibleName = resources.GetString("btnCancel.AccessibleName")
        Me.btnCancel.Anchor = CType(resources.GetObject("btnCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackgroundImage = CType(resources.GetObject("btnCancel.BackgroundImage"), System.Drawing.Image)
        Me.btnCancel.Dock = CType(resources.GetObject("btnCancel.Dock"), System.Windows.Forms.DockStyle)
        Me.btnCancel.Enabled = CType(resources.GetObject("btnCancel.Enabled"), Boolean)
        Me.btnCancel.FlatStyle = CType(resources.GetObject("btnCancel.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnCancel.Font = CType(resources.GetObject("btnCancel.Font"), System.Drawing.Font)
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = CType(resources.GetObject("btnCancel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnCancel.ImageIndex = CType(resources.GetObject("btnCancel.ImageIndex"), Integer)
        Me.btnCancel.ImeMode = CType(resources.GetObject("btnCancel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnCancel.Location = CType(resources.GetObject("btnCancel.Location"), System.Drawing.Point)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = CType(resources.GetObject("btnCancel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnCancel.Size = CType(resources.GetObject("btnCancel.Size"), System.Drawing.Size)
        Me.btnCancel.TabIndex = CType(resources.GetObject("btnCancel.TabIndex"), Integer)
        Me.btnCancel.Text = resources.GetString("btnCancel.Text")
        Me.btnCancel.TextAlign = CType(resources.GetObject("btnCancel.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnCancel.Visible = CType(resources.GetObject("btnCancel.Visible"), Boolean)
        '
        'frmSetRiseSleep
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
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
        Me.Name = "frmSetRiseSleep"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
