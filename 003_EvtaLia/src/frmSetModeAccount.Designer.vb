Partial Class frmSetModeAccount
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlMode As System.Windows.Forms.Panel
    Friend WithEvents rdBtnSingle As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtnMulti As System.Windows.Forms.RadioButton
    Friend WithEvents lblProgress1 As System.Windows.Forms.Label
    Friend WithEvents picCheck1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblProgress2 As System.Windows.Forms.Label
    Friend WithEvents picCheck2 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlAccount As System.Windows.Forms.Panel
    Friend WithEvents lblFix4 As System.Windows.Forms.Label
    Friend WithEvents lblFix3 As System.Windows.Forms.Label
    Friend WithEvents lblFix2 As System.Windows.Forms.Label
    Friend WithEvents lblFix1 As System.Windows.Forms.Label
    Friend WithEvents rdBtn3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAccunt As System.Windows.Forms.TextBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnEntry As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSetModeAccount))
        Me.btnPrev = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnEntry = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.pnlMode = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.rdBtnMulti = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.rdBtnSingle = New System.Windows.Forms.RadioButton
        Me.lblProgress1 = New System.Windows.Forms.Label
        Me.picCheck1 = New System.Windows.Forms.PictureBox
        Me.lblProgress2 = New System.Windows.Forms.Label
        Me.picCheck2 = New System.Windows.Forms.PictureBox
        Me.pnlAccount = New System.Windows.Forms.Panel
        Me.lblFix4 = New System.Windows.Forms.Label
        Me.lblFix3 = New System.Windows.Forms.Label
        Me.lblFix2 = New System.Windows.Forms.Label
        Me.lblFix1 = New System.Windows.Forms.Label
        Me.rdBtn3 = New System.Windows.Forms.RadioButton
        Me.rdBtn2 = New System.Windows.Forms.RadioButton
        Me.rdBtn1 = New System.Windows.Forms.RadioButton
        Me.txtPassword2 = New System.Windows.Forms.TextBox
        Me.txtPassword1 = New System.Windows.Forms.TextBox
        Me.txtAccunt = New System.Windows.Forms.TextBox
        Me.lblMsg = New System.Windows.Forms.Label
        Me.lblProgress = New System.Windows.Forms.Label
        Me.pnlMode.SuspendLayout()
        Me.pnlAccount.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPrev
        '
        Me.btnPrev.AccessibleDescription = resources.GetString("btnPrev.AccessibleDescription")
        Me.btnPrev.AccessibleName = resources.GetString("btnPrev.AccessibleName")
        Me.btnPrev.Anchor = CType(resources.GetObject("btnPrev.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnPrev.BackgroundImage = CType(resources.GetObject("btnPrev.BackgroundImage"), System.Drawing.Image)
        Me.btnPrev.Dock = CType(resources.GetObject("btnPrev.Dock"), System.Windows.Forms.DockStyle)
        Me.btnPrev.Enabled = CType(resources.GetObject("btnPrev.Enabled"), Boolean)
        Me.btnPrev.FlatStyle = CType(resources.GetObject("btnPrev.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnPrev.Font = CType(resources.GetObject("btnPrev.Font"), System.Drawing.Font)
        Me.btnPrev.Image = CType(resources.GetObject("btnPrev.Image"), System.Drawing.Image)
        Me.btnPrev.ImageAlign = CType(resources.GetObject("btnPrev.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnPrev.ImageIndex = CType(resources.GetObject("btnPrev.ImageIndex"), Integer)
        Me.btnPrev.ImeMode = CType(resources.GetObject("btnPrev.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnPrev.Location = CType(resources.GetObject("btnPrev.Location"), System.Drawing.Point)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.RightToLeft = CType(resources.GetObject("btnPrev.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnPrev.Size = CType(resources.GetObject("btnPrev.Size"), System.Drawing.Size)
        Me.btnPrev.TabIndex = CType(resources.GetObject("btnPrev.TabIndex"), Integer)
        Me.btnPrev.Text = resources.GetString("btnPrev.Text")
        Me.btnPrev.TextAlign = CType(resources.GetObject("btnPrev.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnPrev.Visible = CType(resources.GetObject("btnPrev.Visible"), Boolean)
        '
        'btnNext
        '
        Me.btnNext.AccessibleDescription = resources.GetString("btnNext.AccessibleDescription")
        Me.btnNext.AccessibleName = resources.GetString("btnNext.AccessibleName")
        Me.btnNext.Anchor = CType(resources.GetObject("btnNext.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackgroundImage = CType(resources.GetObject("btnNext.BackgroundImage"), System.Drawing.Image)
        Me.btnNext.Dock = CType(resources.GetObject("btnNext.Dock"), System.Windows.Forms.DockStyle)
        Me.btnNext.Enabled = CType(resources.GetObject("btnNext.Enabled"), Boolean)
        Me.btnNext.FlatStyle = CType(resources.GetObject("btnNext.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnNext.Font = CType(resources.GetObject("btnNext.Font"), System.Drawing.Font)
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.ImageAlign = CType(resources.GetObject("btnNext.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnNext.ImageIndex = CType(resources.GetObject("btnNext.ImageIndex"), Integer)
        Me.btnNext.ImeMode = CType(resources.GetObject("btnNext.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnNext.Location = CType(resources.GetObject("btnNext.Location"), System.Drawing.Point)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.RightToLeft = CType(resources.GetObject("btnNext.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnNext.Size = CType(resources.GetObject("btnNext.Size"), System.Drawing.Size)
        Me.btnNext.TabIndex = CType(resources.GetObject("btnNext.TabIndex"), Integer)
        Me.btnNext.Text = resources.GetString("btnNext.Text")
        Me.btnNext.TextAlign = CType(resources.GetObject("btnNext.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnNext.Visible = CType(resources.GetObject("btnNext.Visible"), Boolean)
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
        'pnlMode
        '
        Me.pnlMode.AccessibleDescription = resources.GetString("pnlMode.AccessibleDescription")
        Me.pnlMode.AccessibleName = resources.GetString("pnlMode.AccessibleName")
        Me.pnlMode.Anchor = CType(resources.GetObject("pnlMode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pnlMode.AutoScroll = CType(resources.GetObject("pnlMode.AutoScroll"), Boolean)
        Me.pnlMode.AutoScrollMargin = CType(resources.GetObject("pnlMode.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlMode.AutoScrollMinSize = CType(resources.GetObject("pnlMode.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlMode.BackgroundImage = CType(resources.GetObject("pnlMode.BackgroundImage"), System.Drawing.Image)
        Me.pnlMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMode.Controls.Add(Me.Label4)
        Me.pnlMode.Controls.Add(Me.rdBtnMulti)
        Me.pnlMode.Controls.Add(Me.Label1)
        Me.pnlMode.Controls.Add(Me.rdBtnSingle)
        Me.pnlMode.Dock = CType(resources.GetObject("pnlMode.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlMode.Enabled = CType(resources.GetObject("pnlMode.Enabled"), Boolean)
        Me.pnlMode.Font = CType(resources.GetObject("pnlMode.Font"), System.Drawing.Font)
        Me.pnlMode.ImeMode = CType(resources.GetObject("pnlMode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlMode.Location = CType(resources.GetObject("pnlMode.Location"), System.Drawing.Point)
        Me.pnlMode.Name = "pnlMode"
        Me.pnlMode.RightToLeft = CType(resources.GetObject("pnlMode.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlMode.Size = CType(resources.GetObject("pnlMode.Size"), System.Drawing.Size)
        Me.pnlMode.TabIndex = CType(resources.GetObject("pnlMode.TabIndex"), Integer)
        Me.pnlMode.Text = resources.GetString("pnlMode.Text")
        Me.pnlMode.Visible = CType(resources.GetObject("pnlMode.Visible"), Boolean)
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
        'rdBtnMulti
        '
        Me.rdBtnMulti.AccessibleDescription = resources.GetString("rdBtnMulti.AccessibleDescription")
        Me.rdBtnMulti.AccessibleName = resources.GetString("rdBtnMulti.AccessibleName")
        Me.rdBtnMulti.Anchor = CType(resources.GetObject("rdBtnMulti.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdBtnMulti.Appearance = CType(resources.GetObject("rdBtnMulti.Appearance"), System.Windows.Forms.Appearance)
        Me.rdBtnMulti.BackgroundImage = CType(resources.GetObject("rdBtnMulti.BackgroundImage"), System.Drawing.Image)
        Me.rdBtnMulti.CheckAlign = CType(resources.GetObject("rdBtnMulti.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnMulti.Dock = CType(resources.GetObject("rdBtnMulti.Dock"), System.Windows.Forms.DockStyle)
        Me.rdBtnMulti.Enabled = CType(resources.GetObject("rdBtnMulti.Enabled"), Boolean)
        Me.rdBtnMulti.FlatStyle = CType(resources.GetObject("rdBtnMulti.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdBtnMulti.Font = CType(resources.GetObject("rdBtnMulti.Font"), System.Drawing.Font)
        Me.rdBtnMulti.Image = CType(resources.GetObject("rdBtnMulti.Image"), System.Drawing.Image)
        Me.rdBtnMulti.ImageAlign = CType(resources.GetObject("rdBtnMulti.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnMulti.ImageIndex = CType(resources.GetObject("rdBtnMulti.ImageIndex"), Integer)
        Me.rdBtnMulti.ImeMode = CType(resources.GetObject("rdBtnMulti.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdBtnMulti.Location = CType(resources.GetObject("rdBtnMulti.Location"), System.Drawing.Point)
        Me.rdBtnMulti.Name = "rdBtnMulti"
        Me.rdBtnMulti.RightToLeft = CType(resources.GetObject("rdBtnMulti.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdBtnMulti.Size = CType(resources.GetObject("rdBtnMulti.Size"), System.Drawing.Size)
        Me.rdBtnMulti.TabIndex = CType(resources.GetObject("rdBtnMulti.TabIndex"), Integer)
        Me.rdBtnMulti.Text = resources.GetString("rdBtnMulti.Text")
        Me.rdBtnMulti.TextAlign = CType(resources.GetObject("rdBtnMulti.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnMulti.Visible = CType(resources.GetObject("rdBtnMulti.Visible"), Boolean)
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
        'rdBtnSingle
        '
        Me.rdBtnSingle.AccessibleDescription = resources.GetString("rdBtnSingle.AccessibleDescription")
        Me.rdBtnSingle.AccessibleName = resources.GetString("rdBtnSingle.AccessibleName")
        Me.rdBtnSingle.Anchor = CType(resources.GetObject("rdBtnSingle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdBtnSingle.Appearance = CType(resources.GetObject("rdBtnSingle.Appearance"), System.Windows.Forms.Appearance)
        Me.rdBtnSingle.BackgroundImage = CType(resources.GetObject("rdBtnSingle.BackgroundImage"), System.Drawing.Image)
        Me.rdBtnSingle.CheckAlign = CType(resources.GetObject("rdBtnSingle.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnSingle.Dock = CType(resources.GetObject("rdBtnSingle.Dock"), System.Windows.Forms.DockStyle)
        Me.rdBtnSingle.Enabled = CType(resources.GetObject("rdBtnSingle.Enabled"), Boolean)
        Me.rdBtnSingle.FlatStyle = CType(resources.GetObject("rdBtnSingle.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdBtnSingle.Font = CType(resources.GetObject("rdBtnSingle.Font"), System.Drawing.Font)
        Me.rdBtnSingle.Image = CType(resources.GetObject("rdBtnSingle.Image"), System.Drawing.Image)
        Me.rdBtnSingle.ImageAlign = CType(resources.GetObject("rdBtnSingle.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnSingle.ImageIndex = CType(resources.GetObject("rdBtnSingle.ImageIndex"), Integer)
        Me.rdBtnSingle.ImeMode = CType(resources.GetObject("rdBtnSingle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdBtnSingle.Location = CType(resources.GetObject("rdBtnSingle.Location"), System.Drawing.Point)
        Me.rdBtnSingle.Name = "rdBtnSingle"
        Me.rdBtnSingle.RightToLeft = CType(resources.GetObject("rdBtnSingle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdBtnSingle.Size = CType(resources.GetObject("rdBtnSingle.Size"), System.Drawing.Size)
        Me.rdBtnSingle.TabIndex = CType(resources.GetObject("rdBtnSingle.TabIndex"), Integer)
        Me.rdBtnSingle.Text = resources.GetString("rdBtnSingle.Text")
        Me.rdBtnSingle.TextAlign = CType(resources.GetObject("rdBtnSingle.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdBtnSingle.Visible = CType(resources.GetObject("rdBtnSingle.Visible"), Boolean)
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
        'pnlAccount
        '
        Me.pnlAccount.AccessibleDescription = resources.GetString("pnlAccount.AccessibleDescription")
        Me.pnlAccount.AccessibleName = resources.GetString("pnlAccount.AccessibleName")
        Me.pnlAccount.Anchor = CType(resources.GetObject("pnlAccount.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pnlAccount.AutoScroll = CType(resources.GetObject("pnlAccount.AutoScroll"), Boolean)
        Me.pnlAccount.AutoScrollMargin = CType(resources.GetObject("pnlAccount.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlAccount.AutoScrollMinSize = CType(resources.GetObject("pnlAccount.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlAccount.BackgroundImage = CType(resources.GetObject("pnlAccount.BackgroundImage"), System.Drawing.Image)
        Me.pnlAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAccount.Controls.Add(Me.lblFix4)
        Me.pnlAccount.Controls.Add(Me.lblFix3)
        Me.pnlAccount.Controls.Add(Me.lblFix2)
        Me.pnlAccount.Controls.Add(Me.lblFix1)
        Me.pnlAccount.Controls.Add(Me.rdBtn3)
        Me.pnlAccount.Controls.Add(Me.rdBtn2)
        Me.pnlAccount.Controls.Add(Me.rdBtn1)
        Me.pnlAccount.Controls.Add(Me.txtPassword2)
        Me.pnlAccount.Controls.Add(Me.txtPassword1)
        Me.pnlAccount.Controls.Add(Me.txtAccunt)
        Me.pnlAccount.Controls.Add(Me.lblMsg)
        Me.pnlAccount.Dock = CType(resources.GetObject("pnlAccount.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlAccount.Enabled = CType(resources.GetObject("pnlAccount.Enabled"), Boolean)
        Me.pnlAccount.Font = CType(resources.GetObject("pnlAccount.Font"), System.Drawing.Font)
        Me.pnlAccount.ImeMode = CType(resources.GetObject("pnlAccount.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlAccount.Location = CType(resources.GetObject("pnlAccount.Location"), System.Drawing.Point)
        Me.pnlAccount.Name = "pnlAccount"
        Me.pnlAccount.RightToLeft = CType(resources.GetObject("pnlAccount.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlAccount.Size = CType(resources.GetObject("pnlAccount.Size"), System.Drawing.Size)
        Me.pnlAccount.TabIndex = CType(resources.GetObject("pnlAccount.TabIndex"), Integer)
        Me.pnlAccount.Text = resources.GetString("pnlAccount.Text")
        Me.pnlAccount.Visible = CType(resources.GetObject("pnlAccount.Visible"), Boolean)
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
        'rdBtn3
        '
        Me.rdBtn3.AccessibleDescription = resources.GetString("rdBtn3.AccessibleDescription")
        Me.rdBtn3.AccessibleName = resources.GetString("rdBtn3.AccessibleName")
        Me.rdBtn3.Anchor = CType(resources.GetObject("rdBtn3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdBtn3.Appearance = CType(resources.GetObject("rdBtn3.Appearance"), System.Windows.Forms.Appearance)
        Me.rdBtn3.BackgroundImage = CType(resources.GetObject("rdBtn3.BackgroundImage"), System.Drawing.Image)
        Me.rdBtn3.CheckAlign = CType(resources.GetObject("rdBtn3.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdBtn3.Checked = True
        Me.rdBtn3.Dock = CType(resources.GetObject("rdBtn3.Dock"), System.Windows.Forms.DockStyle)
        Me.rdBtn3.Enabled = CType(resources.GetObject("rdBtn3.Enabled"), Boolean)
        Me.rdBtn3.FlatStyle = CType(resources.GetObject("rdBtn3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdBtn3.Font = CType(resources.GetObject("rdBtn3.Font"), System.Drawing.Font)
        Me.rdBtn3.Image = CType(resources.GetObject("rdBtn3.Image"), System.Drawing.Image)
        Me.rdBtn3.ImageAlign = CType(resources.GetObject("rdBtn3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdBtn3.ImageIndex = CType(resources.GetObject("rdBtn3.ImageIndex"), Integer)
        Me.rdBtn3.ImeMode = CType(resources.GetObject("rdBtn3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdBtn3.Location = CType(resources.GetObject("rdBtn3.Location"), System.Drawing.Point)
        Me.rdBtn3.Name = "rdBtn3"
        Me.rdBtn3.RightToLeft = CType(resources.GetObject("rdBtn3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdBtn3.Size = CType(resources.GetObject("rdBtn3.Size"), System.Drawing.Size)
        Me.rdBtn3.TabIndex = CType(resources.GetObject("rdBtn3.TabIndex"), Integer)
        Me.rdBtn3.TabStop = True
        Me.rdBtn3.Text = resources.GetString("rdBtn3.Text")
        Me.rdBtn3.TextAlign = CType(resources.GetObject("rdBtn3.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdBtn3.Visible = CType(resources.GetObject("rdBtn3.Visible"), Boolean)
        '
        'rdBtn2
        '
        Me.rdBtn2.AccessibleDescription = resources.GetString("rdBtn2.AccessibleDescription")
        Me.rdBtn2.AccessibleName = resources.GetString("rdBtn2.AccessibleName")
        Me.rdBtn2.Anchor = CType(resources.GetObject("rdBtn2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdBtn2.Appearance = CType(resources.GetObject("rdBtn2.Appearance"), System.Windows.Forms.Appearance)
        Me.rdBtn2.BackgroundImage = CType(resources.GetObject("rdBtn2.BackgroundImage"), System.Drawing.Image)
        Me.rdBtn2.CheckAlign = CType(resources.GetObject("rdBtn2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdBtn2.Dock = CType(resources.GetObject("rdBtn2.Dock"), System.Windows.Forms.DockStyle)
        Me.rdBtn2.Enabled = CType(resources.GetObject("rdBtn2.Enabled"), Boolean)
        Me.rdBtn2.FlatStyle = CType(resources.GetObject("rdBtn2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdBtn2.Font = CType(resources.GetObject("rdBtn2.Font"), System.Drawing.Font)
        Me.rdBtn2.Image = CType(resources.GetObject("rdBtn2.Image"), System.Drawing.Image)
        Me.rdBtn2.ImageAlign = CType(resources.GetObject("rdBtn2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdBtn2.ImageIndex = CType(resources.GetObject("rdBtn2.ImageIndex"), Integer)
        Me.rdBtn2.ImeMode = CType(resources.GetObject("rdBtn2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdBtn2.Location = CType(resources.GetObject("rdBtn2.Location"), System.Drawing.Point)
        Me.rdBtn2.Name = "rdBtn2"
        Me.rdBtn2.RightToLeft = CType(resources.GetObject("rdBtn2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdBtn2.Size = CType(resources.GetObject("rdBtn2.Size"), System.Drawing.Size)
        Me.rdBtn2.TabIndex = CType(resources.GetObject("rdBtn2.TabIndex"), Integer)
        Me.rdBtn2.Text = resources.GetString("rdBtn2.Text")
        Me.rdBtn2.TextAlign = CType(resources.GetObject("rdBtn2.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdBtn2.Visible = CType(resources.GetObject("rdBtn2.Visible"), Boolean)
        '
        'rdBtn1
        '
        Me.rdBtn1.AccessibleDescription = resources.GetString("rdBtn1.AccessibleDescription")
        Me.rdBtn1.AccessibleName = resources.GetString("rdBtn1.AccessibleName")
        Me.rdBtn1.Anchor = CType(resources.GetObject("rdBtn1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdBtn1.Appearance = CType(resources.GetObject("rdBtn1.Appearance"), System.Windows.Forms.Appearance)
        Me.rdBtn1.BackgroundImage = CType(resources.GetObject("rdBtn1.BackgroundImage"), System.Drawing.Image)
        Me.rdBtn1.CheckAlign = CType(resources.GetObject("rdBtn1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdBtn1.Dock = CType(resources.GetObject("rdBtn1.Dock"), System.Windows.Forms.DockStyle)
        Me.rdBtn1.Enabled = CType(resources.GetObject("rdBtn1.Enabled"), Boolean)
        Me.rdBtn1.FlatStyle = CType(resources.GetObject("rdBtn1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdBtn1.Font = CType(resources.GetObject("rdBtn1.Font"), System.Drawing.Font)
        Me.rdBtn1.Image = CType(resources.GetObject("rdBtn1.Image"), System.Drawing.Image)
        Me.rdBtn1.ImageAlign = CType(resources.GetObject("rdBtn1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdBtn1.ImageIndex = CType(resources.GetObject("rdBtn1.ImageIndex"), Integer)
        Me.rdBtn1.ImeMode = CType(resources.GetObject("rdBtn1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdBtn1.Location = CType(resources.GetObject("rdBtn1.Location"), System.Drawing.Point)
        Me.rdBtn1.Name = "rdBtn1"
        Me.rdBtn1.RightToLeft = CType(resources.GetObject("rdBtn1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdBtn1.Size = CType(resources.GetObject("rdBtn1.Size"), System.Drawing.Size)
        Me.rdBtn1.TabIndex = CType(resources.GetObject("rdBtn1.TabIndex"), Integer)
        Me.rdBtn1.Text = resources.GetString("rdBtn1.Text")
        Me.rdBtn1.TextAlign = CType(resources.GetObject("rdBtn1.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdBtn1.Visible = CType(resources.GetObject("rdBtn1.Visible"), Boolean)
        '
        'txtPassword2
        '
        Me.txtPassword2.AccessibleDescription = resources.GetString("txtPassword2.AccessibleDescription")
        Me.txtPassword2.AccessibleName = resources.GetString("txtPassword2.AccessibleName")
        Me.txtPassword2.Anchor = CType(resources.GetObject("txtPassword2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPassword2.AutoSize = CType(resources.GetObject("txtPassword2.AutoSize"), Boolean)
        Me.txtPassword2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPassword2.BackgroundImage = CType(resources.GetObject("txtPassword2.BackgroundImage"), System.Drawing.Image)
        Me.txtPassword2.Dock = CType(resources.GetObject("txtPassword2.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPassword2.Enabled = CType(resources.GetObject("txtPassword2.Enabled"), Boolean)
        Me.txtPassword2.Font = CType(resources.GetObject("txtPassword2.Font"), System.Drawing.Font)
        Me.txtPassword2.ImeMode = CType(resources.GetObject("txtPassword2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPassword2.Location = CType(resources.GetObject("txtPassword2.Location"), System.Drawing.Point)
        Me.txtPassword2.MaxLength = CType(resources.GetObject("txtPassword2.MaxLength"), Integer)
        Me.txtPassword2.Multiline = CType(resources.GetObject("txtPassword2.Multiline"), Boolean)
        Me.txtPassword2.Name = "txtPassword2"
        Me.txtPassword2.PasswordChar = CType(resources.GetObject("txtPassword2.PasswordChar"), Char)
        Me.txtPassword2.RightToLeft = CType(resources.GetObject("txtPassword2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPassword2.ScrollBars = CType(resources.GetObject("txtPassword2.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtPassword2.Size = CType(resources.GetObject("txtPassword2.Size"), System.Drawing.Size)
        Me.txtPassword2.TabIndex = CType(resources.GetObject("txtPassword2.TabIndex"), Integer)
        Me.txtPassword2.Text = resources.GetString("txtPassword2.Text")
        Me.txtPassword2.TextAlign = CType(resources.GetObject("txtPassword2.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtPassword2.Visible = CType(resources.GetObject("txtPassword2.Visible"), Boolean)
        Me.txtPassword2.WordWrap = CType(resources.GetObject("txtPassword2.WordWrap"), Boolean)
        '
        'txtPassword1
        '
        Me.txtPassword1.AccessibleDescription = resources.GetString("txtPassword1.AccessibleDescription")
        Me.txtPassword1.AccessibleName = resources.GetString("txtPassword1.AccessibleName")
        Me.txtPassword1.Anchor = CType(resources.GetObject("txtPassword1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPassword1.AutoSize = CType(resources.GetObject("txtPassword1.AutoSize"), Boolean)
        Me.txtPassword1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPassword1.BackgroundImage = CType(resources.GetObject("txtPassword1.BackgroundImage"), System.Drawing.Image)
        Me.txtPassword1.Dock = CType(resources.GetObject("txtPassword1.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPassword1.Enabled = CType(resources.GetObject("txtPassword1.Enabled"), Boolean)
        Me.txtPassword1.Font = CType(resources.GetObject("txtPassword1.Font"), System.Drawing.Font)
        Me.txtPassword1.ImeMode = CType(resources.GetObject("txtPassword1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPassword1.Location = CType(resources.GetObject("txtPassword1.Location"), System.Drawing.Point)
        Me.txtPassword1.MaxLength = CType(resources.GetObject("txtPassword1.MaxLength"), Integer)
        Me.txtPassword1.Multiline = CType(resources.GetObject("txtPassword1.Multiline"), Boolean)
        Me.txtPassword1.Name = "txtPassword1"
        Me.txtPassword1.PasswordChar = CType(resources.GetObject("txtPassword1.PasswordChar"), Char)
        Me.txtPassword1.RightToLeft = CType(resources.GetObject("txtPassword1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPassword1.ScrollBars = CType(resources.GetObject("txtPassword1.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtPassword1.Size = CType(resources.GetObject("txtPassword1.Size"), System.Drawing.Size)
        Me.txtPassword1.TabIndex = CType(resources.GetObject("txtPassword1.TabIndex"), Integer)
        Me.txtPassword1.Text = resources.GetString("txtPassword1.Text")
        Me.txtPassword1.TextAlign = CType(resources.GetObject("txtPassword1.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtPassword1.Visible = CType(resources.GetObject("txtPassword1.Visible"), Boolean)
        Me.txtPassword1.WordWrap = CType(resources.GetObject("txtPassword1.WordWrap"), Boolean)
        '
        'txtAccunt
        '
        Me.txtAccunt.AccessibleDescription = resources.GetString("txtAccunt.AccessibleDescription")
        Me.txtAccunt.AccessibleName = resources.GetString("txtAccunt.AccessibleName")
        Me.txtAccunt.Anchor = CType(resources.GetObject("txtAccunt.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtAccunt.AutoSize = CType(resources.GetObject("txtAccunt.AutoSize"), Boolean)
        Me.txtAccunt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAccunt.BackgroundImage = CType(resources.GetObject("txtAccunt.BackgroundImage"), System.Drawing.Image)
        Me.txtAccunt.Dock = CType(resources.GetObject("txtAccunt.Dock"), System.Windows.Forms.DockStyle)
        Me.txtAccunt.Enabled = CType(resources.GetObject("txtAccunt.Enabled"), Boolean)
        Me.txtAccunt.Font = CType(resources.GetObject("txtAccunt.Font"), System.Drawing.Font)
        Me.txtAccunt.ImeMode = CType(resources.GetObject("txtAccunt.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtAccunt.Location = CType(resources.GetObject("txtAccunt.Location"), System.Drawing.Point)
        Me.txtAccunt.MaxLength = CType(resources.GetObject("txtAccunt.MaxLength"), Integer)
        Me.txtAccunt.Multiline = CType(resources.GetObject("txtAccunt.Multiline"), Boolean)
        Me.txtAccunt.Name = "txtAccunt"
        Me.txtAccunt.PasswordChar = CType(resources.GetObject("txtAccunt.PasswordChar"), Char)
        Me.txtAccunt.RightToLeft = CType(resources.GetObject("txtAccunt.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtAccunt.ScrollBars = CType(resources.GetObject("txtAccunt.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtAccunt.Size = CType(resources.GetObject("txtAccunt.Size"), System.Drawing.Size)
        Me.txtAccunt.TabIndex = CType(resources.GetObject("txtAccunt.TabIndex"), Integer)
        Me.txtAccunt.Text = resources.GetString("txtAccunt.Text")
        Me.txtAccunt.TextAlign = CType(resources.GetObject("txtAccunt.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtAccunt.Visible = CType(resources.GetObject("txtAccunt.Visible"), Boolean)
        Me.txtAccunt.WordWrap = CType(resources.GetObject("txtAccunt.WordWrap"), Boolean)
        '
        'lblMsg
        '
        Me.lblMsg.AccessibleDescription = resources.GetString("lblMsg.AccessibleDescription")
        Me.lblMsg.AccessibleName = resources.GetString("lblMsg.AccessibleName")
        Me.lblMsg.Anchor = CType(resources.GetObject("lblMsg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblMsg.AutoSize = CType(resources.GetObject("lblMsg.AutoSize"), Boolean)
        Me.lblMsg.Dock = CType(resources.GetObject("lblMsg.Dock"), System.Windows.Forms.DockStyle)
        Me.lblMsg.Enabled = CType(resources.GetObject("lblMsg.Enabled"), Boolean)
        Me.lblMsg.Font = CType(resources.GetObject("lblMsg.Font"), System.Drawing.Font)
        Me.lblMsg.Image = CType(resources.GetObject("lblMsg.Image"), System.Drawing.Image)
        Me.lblMsg.ImageAlign = CType(resources.GetObject("lblMsg.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblMsg.ImageIndex = CType(resources.GetObject("lblMsg.ImageIndex"), Integer)
        Me.lblMsg.ImeMode = CType(resources.GetObject("lblMsg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblMsg.Location = CType(resources.GetObject("lblMsg.Location"), System.Drawing.Point)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.RightToLeft = CType(resources.GetObject("lblMsg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblMsg.Size = CType(resources.GetObject("lblMsg.Size"), System.Drawing.Size)
        Me.lblMsg.TabIndex = CType(resources.GetObject("lblMsg.TabIndex"), Integer)
        Me.lblMsg.Text = resources.GetString("lblMsg.Text")
        Me.lblMsg.TextAlign = CType(resources.GetObject("lblMsg.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblMsg.Visible = CType(resources.GetObject("lblMsg.Visible"), Boolean)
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
        'frmSetModeAccount
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.pnlMode)
        Me.Controls.Add(Me.pnlAccount)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.picCheck2)
        Me.Controls.Add(Me.lblProgress2)
        Me.Controls.Add(Me.lblProgress1)
        Me.Controls.Add(Me.picCheck1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnEntry)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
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
        Me.Name = "frmSetModeAccount"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.pnlMode.ResumeLayout(False)
        Me.pnlAccount.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
