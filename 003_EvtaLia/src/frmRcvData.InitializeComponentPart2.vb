Partial Public Class frmRcvData
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRcvData))
        '
        'Label6
        '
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
        'lblSex
        '
        Me.lblSex.AccessibleDescription = resources.GetString("lblSex.AccessibleDescription")
        Me.lblSex.AccessibleName = resources.GetString("lblSex.AccessibleName")
        Me.lblSex.Anchor = CType(resources.GetObject("lblSex.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblSex.AutoSize = CType(resources.GetObject("lblSex.AutoSize"), Boolean)
        Me.lblSex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSex.Dock = CType(resources.GetObject("lblSex.Dock"), System.Windows.Forms.DockStyle)
        Me.lblSex.Enabled = CType(resources.GetObject("lblSex.Enabled"), Boolean)
        Me.lblSex.Font = CType(resources.GetObject("lblSex.Font"), System.Drawing.Font)
        Me.lblSex.Image = CType(resources.GetObject("lblSex.Image"), System.Drawing.Image)
        Me.lblSex.ImageAlign = CType(resources.GetObject("lblSex.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblSex.ImageIndex = CType(resources.GetObject("lblSex.ImageIndex"), Integer)
        Me.lblSex.ImeMode = CType(resources.GetObject("lblSex.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblSex.Location = CType(resources.GetObject("lblSex.Location"), System.Drawing.Point)
        Me.lblSex.Name = "lblSex"
        Me.lblSex.RightToLeft = CType(resources.GetObject("lblSex.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblSex.Size = CType(resources.GetObject("lblSex.Size"), System.Drawing.Size)
        Me.lblSex.TabIndex = CType(resources.GetObject("lblSex.TabIndex"), Integer)
        Me.lblSex.Text = resources.GetString("lblSex.Text")
        Me.lblSex.TextAlign = CType(resources.GetObject("lblSex.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblSex.Visible = CType(resources.GetObject("lblSex.Visible"), Boolean)
        '
        'lblBirth
        '
        Me.lblBirth.AccessibleDescription = resources.GetString("lblBirth.AccessibleDescription")
        Me.lblBirth.AccessibleName = resources.GetString("lblBirth.AccessibleName")
        Me.lblBirth.Anchor = CType(resources.GetObject("lblBirth.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblBirth.AutoSize = CType(resources.GetObject("lblBirth.AutoSize"), Boolean)
        Me.lblBirth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBirth.Dock = CType(resources.GetObject("lblBirth.Dock"), System.Windows.Forms.DockStyle)
        Me.lblBirth.Enabled = CType(resources.GetObject("lblBirth.Enabled"), Boolean)
        Me.lblBirth.Font = CType(resources.GetObject("lblBirth.Font"), System.Drawing.Font)
        Me.lblBirth.Image = CType(resources.GetObject("lblBirth.Image"), System.Drawing.Image)
        Me.lblBirth.ImageAlign = CType(resources.GetObject("lblBirth.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblBirth.ImageIndex = CType(resources.GetObject("lblBirth.ImageIndex"), Integer)
        Me.lblBirth.ImeMode = CType(resources.GetObject("lblBirth.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblBirth.Location = CType(resources.GetObject("lblBirth.Location"), System.Drawing.Point)
        Me.lblBirth.Name = "lblBirth"
        Me.lblBirth.RightToLeft = CType(resources.GetObject("lblBirth.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblBirth.Size = CType(resources.GetObject("lblBirth.Size"), System.Drawing.Size)
        Me.lblBirth.TabIndex = CType(resources.GetObject("lblBirth.TabIndex"), Integer)
        Me.lblBirth.Text = resources.GetString("lblBirth.Text")
        Me.lblBirth.TextAlign = CType(resources.GetObject("lblBirth.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblBirth.Visible = CType(resources.GetObject("lblBirth.Visible"), Boolean)
        '
        'lblNameLast
        '
        Me.lblNameLast.AccessibleDescription = resources.GetString("lblNameLast.AccessibleDescription")
        Me.lblNameLast.AccessibleName = resources.GetString("lblNameLast.AccessibleName")
        Me.lblNameLast.Anchor = CType(resources.GetObject("lblNameLast.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblNameLast.AutoSize = CType(resources.GetObject("lblNameLast.AutoSize"), Boolean)
        Me.lblNameLast.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNameLast.Dock = CType(resources.GetObject("lblNameLast.Dock"), System.Windows.Forms.DockStyle)
        Me.lblNameLast.Enabled = CType(resources.GetObject("lblNameLast.Enabled"), Boolean)
        Me.lblNameLast.Font = CType(resources.GetObject("lblNameLast.Font"), System.Drawing.Font)
        Me.lblNameLast.Image = CType(resources.GetObject("lblNameLast.Image"), System.Drawing.Image)
        Me.lblNameLast.ImageAlign = CType(resources.GetObject("lblNameLast.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblNameLast.ImageIndex = CType(resources.GetObject("lblNameLast.ImageIndex"), Integer)
        Me.lblNameLast.ImeMode = CType(resources.GetObject("lblNameLast.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblNameLast.Location = CType(resources.GetObject("lblNameLast.Location"), System.Drawing.Point)
        Me.lblNameLast.Name = "lblNameLast"
        Me.lblNameLast.RightToLeft = CType(resources.GetObject("lblNameLast.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblNameLast.Size = CType(resources.GetObject("lblNameLast.Size"), System.Drawing.Size)
        Me.lblNameLast.TabIndex = CType(resources.GetObject("lblNameLast.TabIndex"), Integer)
        Me.lblNameLast.Text = resources.GetString("lblNameLast.Text")
        Me.lblNameLast.TextAlign = CType(resources.GetObject("lblNameLast.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblNameLast.Visible = CType(resources.GetObject("lblNameLast.Visible"), Boolean)
        '
        'lblKarte
        '
        Me.lblKarte.AccessibleDescription = resources.GetString("lblKarte.AccessibleDescription")
        Me.lblKarte.AccessibleName = resources.GetString("lblKarte.AccessibleName")
        Me.lblKarte.Anchor = CType(resources.GetObject("lblKarte.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblKarte.AutoSize = CType(resources.GetObject("lblKarte.AutoSize"), Boolean)
        Me.lblKarte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKarte.Dock = CType(resources.GetObject("lblKarte.Dock"), System.Windows.Forms.DockStyle)
        Me.lblKarte.Enabled = CType(resources.GetObject("lblKarte.Enabled"), Boolean)
        Me.lblKarte.Font = CType(resources.GetObject("lblKarte.Font"), System.Drawing.Font)
        Me.lblKarte.Image = CType(resources.GetObject("lblKarte.Image"), System.Drawing.Image)
        Me.lblKarte.ImageAlign = CType(resources.GetObject("lblKarte.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblKarte.ImageIndex = CType(resources.GetObject("lblKarte.ImageIndex"), Integer)
        Me.lblKarte.ImeMode = CType(resources.GetObject("lblKarte.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblKarte.Location = CType(resources.GetObject("lblKarte.Location"), System.Drawing.Point)
        Me.lblKarte.Name = "lblKarte"
        Me.lblKarte.RightToLeft = CType(resources.GetObject("lblKarte.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblKarte.Size = CType(resources.GetObject("lblKarte.Size"), System.Drawing.Size)
        Me.lblKarte.TabIndex = CType(resources.GetObject("lblKarte.TabIndex"), Integer)
        Me.lblKarte.Text = resources.GetString("lblKarte.Text")
        Me.lblKarte.TextAlign = CType(resources.GetObject("lblKarte.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblKarte.Visible = CType(resources.GetObject("lblKarte.Visible"), Boolean)
        '
        'lblID
        '
        Me.lblID.AccessibleDescription = resources.GetString("lblID.AccessibleDescription")
        Me.lblID.AccessibleName = resources.GetString("lblID.AccessibleName")
        Me.lblID.Anchor = CType(resources.GetObject("lblID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblID.AutoSize = CType(resources.GetObject("lblID.AutoSize"), Boolean)
        Me.lblID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblID.Dock = CType(resources.GetObject("lblID.Dock"), System.Windows.Forms.DockStyle)
        Me.lblID.Enabled = CType(resources.GetObject("lblID.Enabled"), Boolean)
        Me.lblID.Font = CType(resources.GetObject("lblID.Font"), System.Drawing.Font)
        Me.lblID.Image = CType(resources.GetObject("lblID.Image"), System.Drawing.Image)
        Me.lblID.ImageAlign = CType(resources.GetObject("lblID.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblID.ImageIndex = CType(resources.GetObject("lblID.ImageIndex"), Integer)
        Me.lblID.ImeMode = CType(resources.GetObject("lblID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblID.Location = CType(resources.GetObject("lblID.Location"), System.Drawing.Point)
        Me.lblID.Name = "lblID"
        Me.lblID.RightToLeft = CType(resources.GetObject("lblID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblID.Size = CType(resources.GetObject("lblID.Size"), System.Drawing.Size)
        Me.lblID.TabIndex = CType(resources.GetObject("lblID.TabIndex"), Integer)
        Me.lblID.Text = resources.GetString("lblID.Text")
        Me.lblID.TextAlign = CType(resources.GetObject("lblID.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblID.Visible = CType(resources.GetObject("lblID.Visible"), Boolean)
        '
        'btnNewEntryPhase
        '
        Me.btnNewEntryPhase.AccessibleDescription = resources.GetString("btnNewEntryPhase.AccessibleDescription")
        Me.btnNewEntryPhase.AccessibleName = resources.GetString("btnNewEntryPhase.AccessibleName")
        Me.btnNewEntryPhase.Anchor = CType(resources.GetObject("btnNewEntryPhase.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnNewEntryPhase.BackgroundImage = CType(resources.GetObject("btnNewEntryPhase.BackgroundImage"), System.Drawing.Image)
        Me.btnNewEntryPhase.Dock = CType(resources.GetObject("btnNewEntryPhase.Dock"), System.Windows.Forms.DockStyle)
        Me.btnNewEntryPhase.Enabled = CType(resources.GetObject("btnNewEntryPhase.Enabled"), Boolean)
        Me.btnNewEntryPhase.FlatStyle = CType(resources.GetObject("btnNewEntryPhase.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnNewEntryPhase.Font = CType(resources.GetObject("btnNewEntryPhase.Font"), System.Drawing.Font)
        Me.btnNewEntryPhase.Image = CType(resources.GetObject("btnNewEntryPhase.Image"), System.Drawing.Image)
        Me.btnNewEntryPhase.ImageAlign = CType(resources.GetObject("btnNewEntryPhase.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnNewEntryPhase.ImageIndex = CType(resources.GetObject("btnNewEntryPhase.ImageIndex"), Integer)
        Me.btnNewEntryPhase.ImeMode = CType(resources.GetObject("btnNewEntryPhase.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnNewEntryPhase.Location = CType(resources.GetObject("btnNewEntryPhase.Location"), System.Drawing.Point)
        Me.btnNewEntryPhase.Name = "btnNewEntryPhase"
        Me.btnNewEntryPhase.RightToLeft = CType(resources.GetObject("btnNewEntryPhase.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnNewEntryPhase.Size = CType(resources.GetObject("btnNewEntryPhase.Size"), System.Drawing.Size)
        Me.btnNewEntryPhase.TabIndex = CType(resources.GetObject("btnNewEntryPhase.TabIndex"), Integer)
        Me.btnNewEntryPhase.Text = resources.GetString("btnNewEntryPhase.Text")
        Me.btnNewEntryPhase.TextAlign = CType(resources.GetObject("btnNewEntryPhase.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnNewEntryPhase.Visible = CType(resources.GetObject("btnNewEntryPhase.Visible"), Boolean)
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
        'TabPage3
        '
        Me.TabPage3.AccessibleDescription = resources.GetString("TabPage3.AccessibleDescription")
        Me.TabPage3.AccessibleName = resources.GetString("TabPage3.AccessibleName")
        Me.TabPage3.Anchor = CType(resources.GetObject("TabPage3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabPage3.AutoScroll = CType(resources.GetObject("TabPage3.AutoScroll"), Boolean)
        Me.TabPage3.AutoScrollMargin = CType(resources.GetObject("TabPage3.AutoScrollMargin"), System.Drawing.Size)
        Me.TabPage3.AutoScrollMinSize = CType(resources.GetObject("TabPage3.AutoScrollMinSize"), System.Drawing.Size)
        Me.TabPage3.BackgroundImage = CType(resources.GetObject("TabPage3.BackgroundImage"), System.Drawing.Image)
        Me.TabPage3.Controls.Add(Me.chkAllData)
        Me.TabPage3.Controls.Add(Me.vasRcvData)
        Me.TabPage3.Dock = CType(resources.GetObject("TabPage3.Dock"), System.Windows.Forms.DockStyle)
        Me.TabPage3.Enabled = CType(resources.GetObject("TabPage3.Enabled"), Boolean)
        Me.TabPage3.Font = CType(resources.GetObject("TabPage3.Font"), System.Drawing.Font)
        Me.TabPage3.ImageIndex = CType(resources.GetObject("TabPage3.ImageIndex"), Integer)
        Me.TabPage3.ImeMode = CType(resources.GetObject("TabPage3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabPage3.Location = CType(resources.GetObject("TabPage3.Location"), System.Drawing.Point)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.RightToLeft = CType(resources.GetObject("TabPage3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabPage3.Size = CType(resources.GetObject("TabPage3.Size"), System.Drawing.Size)
        Me.TabPage3.TabIndex = CType(resources.GetObject("TabPage3.TabIndex"), Integer)
        Me.TabPage3.Text = resources.GetString("TabPage3.Text")
        Me.TabPage3.ToolTipText = resources.GetString("TabPage3.ToolTipText")
        Me.TabPage3.Visible = CType(resources.GetObject("TabPage3.Visible"), Boolean)
        '
        'chkAllData
        '
        Me.chkAllData.AccessibleDescription = resources.GetString("chkAllData.AccessibleDescription")
        Me.chkAllData.AccessibleName = resources.GetString("chkAllData.AccessibleName")
        Me.chkAllData.Anchor = CType(resources.GetObject("chkAllData.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkAllData.Appearance = CType(resources.GetObject("chkAllData.Appearance"), System.Windows.Forms.Appearance)
        Me.chkAllData.BackgroundImage = CType(resources.GetObject("chkAllData.BackgroundImage"), System.Drawing.Image)
        Me.chkAllData.CheckAlign = CType(resources.GetObject("chkAllData.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkAllData.Dock = CType(resources.GetObject("chkAllData.Dock"), System.Windows.Forms.DockStyle)
        Me.chkAllData.Enabled = CType(resources.GetObject("chkAllData.Enabled"), Boolean)
        Me.chkAllData.FlatStyle = CType(resources.GetObject("chkAllData.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkAllData.Font = CType(resources.GetObject("chkAllData.Font"), System.Drawing.Font)
        Me.chkAllData.Image = CType(resources.GetObject("chkAllData.Image"), System.Drawing.Image)
        Me.chkAllData.ImageAlign = CType(resources.GetObject("chkAllData.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkAllData.ImageIndex = CType(resources.GetObject("chkAllData.ImageIndex"), Integer)
        Me.chkAllData.ImeMode = CType(resources.GetObject("chkAllData.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkAllData.Location = CType(resources.GetObject("chkAllData.Location"), System.Drawing.Point)
        Me.chkAllData.Name = "chkAllData"
        Me.chkAllData.RightToLeft = CType(resources.GetObject("chkAllData.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkAllData.Size = CType(resources.GetObject("chkAllData.Size"), System.Drawing.Size)
        Me.chkAllData.TabIndex = CType(resources.GetObject("chkAllData.TabIndex"), Integer)
        Me.chkAllData.TabStop = False
        Me.chkAllData.Text = resources.GetString("chkAllData.Text")
        Me.chkAllData.TextAlign = CType(resources.GetObject("chkAllData.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkAllData.Visible = CType(resources.GetObject("chkAllData.Visible"), Boolean)
        '
        'vasRcvData
        '
        Me.vasRcvData.About = "2.5.1013.2002"
        Me.vasRcvData.AccessibleDescription = resources.GetString("vasRcvData.AccessibleDescription")
        Me.vasRcvData.AccessibleName = resources.GetString("vasRcvData.AccessibleName")
        Me.vasRcvData.Anchor = CType(resources.GetObject("vasRcvData.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.vasRcvData.BackColor = System.Drawing.SystemColors.Control
        Me.vasRcvData.BackgroundImage = CType(resources.GetObject("vasRcvData.BackgroundImage"), System.Drawing.Image)
        Me.vasRcvData.Dock = CType(resources.GetObject("vasRcvData.Dock"), System.Windows.Forms.DockStyle)
        Me.vasRcvData.EditModeReplace = True
        Me.vasRcvData.Enabled = CType(resources.GetObject("vasRcvData.Enabled"), Boolean)
        Me.vasRcvData.Font = CType(resources.GetObject("vasRcvData.Font"), System.Drawing.Font)
        Me.vasRcvData.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.vasRcvData.ImeMode = CType(resources.GetObject("vasRcvData.ImeMode"), System.Windows.Forms.ImeMode)
        Me.vasRcvData.Location = CType(resources.GetObject("vasRcvData.Location"), System.Drawing.Point)
        Me.vasRcvData.Name = "vasRcvData"
        Me.vasRcvData.RightToLeft = CType(resources.GetObject("vasRcvData.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.vasRcvData.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.None
        Me.vasRcvData.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.vasRcvData_Sheet1})
        Me.vasRcvData.Size = CType(resources.GetObject("vasRcvData.Size"), System.Drawing.Size)
        Me.vasRcvData.TabIndex = CType(resources.GetObject("vasRcvData.TabIndex"), Integer)
        Me.vasRcvData.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.vasRcvData.Visible = CType(resources.GetObject("vasRcvData.Visible"), Boolean)
        '
        'vasRcvData_Sheet1
        '
        Me.vasRcvData_Sheet1.Reset()
        Me.vasRcvData_Sheet1.SheetName = "Sheet1"
        Me.vasRcvData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.vasRcvData_Sheet1.ColumnCount = 9
        Me.vasRcvData_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(0, 0).Value = "1996/12/15 12:00"
        Me.vasRcvData_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(0, 1).Value = "123"
        Me.vasRcvData_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(0, 5).Value = "12.3"
        Me.vasRcvData_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(0, 6).Value = "12345678901234567890"
        Me.vasRcvData_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(0, 8).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(1, 0).Value = "2000/03/12 13:00"
        Me.vasRcvData_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(1, 3).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(1, 4).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(1, 5).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(1, 6).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(1, 7).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(1, 8).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(2, 3).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(2, 4).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(2, 5).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(2, 6).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(2, 7).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(2, 8).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(3, 3).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(3, 4).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(3, 5).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(3, 6).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(3, 7).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(3, 8).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(4, 3).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(4, 4).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(4, 5).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(4, 6).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasRcvData_Sheet1.Cells.Get(4, 7).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

    End Sub


#End Region

End Class
