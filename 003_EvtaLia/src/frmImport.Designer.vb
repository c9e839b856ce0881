Partial Class frmImport
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmImport))
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnImport = New System.Windows.Forms.Button
        Me.lstMemo = New System.Windows.Forms.ListBox
        Me.chkUseTree = New System.Windows.Forms.CheckBox
        Me.trvGroup = New System.Windows.Forms.TreeView
        Me.imgLstTree = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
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
        'btnImport
        '
        Me.btnImport.AccessibleDescription = resources.GetString("btnImport.AccessibleDescription")
        Me.btnImport.AccessibleName = resources.GetString("btnImport.AccessibleName")
        Me.btnImport.Anchor = CType(resources.GetObject("btnImport.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnImport.BackgroundImage = CType(resources.GetObject("btnImport.BackgroundImage"), System.Drawing.Image)
        Me.btnImport.Dock = CType(resources.GetObject("btnImport.Dock"), System.Windows.Forms.DockStyle)
        Me.btnImport.Enabled = CType(resources.GetObject("btnImport.Enabled"), Boolean)
        Me.btnImport.FlatStyle = CType(resources.GetObject("btnImport.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnImport.Font = CType(resources.GetObject("btnImport.Font"), System.Drawing.Font)
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.ImageAlign = CType(resources.GetObject("btnImport.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnImport.ImageIndex = CType(resources.GetObject("btnImport.ImageIndex"), Integer)
        Me.btnImport.ImeMode = CType(resources.GetObject("btnImport.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnImport.Location = CType(resources.GetObject("btnImport.Location"), System.Drawing.Point)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.RightToLeft = CType(resources.GetObject("btnImport.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnImport.Size = CType(resources.GetObject("btnImport.Size"), System.Drawing.Size)
        Me.btnImport.TabIndex = CType(resources.GetObject("btnImport.TabIndex"), Integer)
        Me.btnImport.Text = resources.GetString("btnImport.Text")
        Me.btnImport.TextAlign = CType(resources.GetObject("btnImport.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnImport.Visible = CType(resources.GetObject("btnImport.Visible"), Boolean)
        '
        'lstMemo
        '
        Me.lstMemo.AccessibleDescription = resources.GetString("lstMemo.AccessibleDescription")
        Me.lstMemo.AccessibleName = resources.GetString("lstMemo.AccessibleName")
        Me.lstMemo.Anchor = CType(resources.GetObject("lstMemo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstMemo.BackgroundImage = CType(resources.GetObject("lstMemo.BackgroundImage"), System.Drawing.Image)
        Me.lstMemo.ColumnWidth = CType(resources.GetObject("lstMemo.ColumnWidth"), Integer)
        Me.lstMemo.Dock = CType(resources.GetObject("lstMemo.Dock"), System.Windows.Forms.DockStyle)
        Me.lstMemo.Enabled = CType(resources.GetObject("lstMemo.Enabled"), Boolean)
        Me.lstMemo.Font = CType(resources.GetObject("lstMemo.Font"), System.Drawing.Font)
        Me.lstMemo.HorizontalExtent = CType(resources.GetObject("lstMemo.HorizontalExtent"), Integer)
        Me.lstMemo.HorizontalScrollbar = CType(resources.GetObject("lstMemo.HorizontalScrollbar"), Boolean)
        Me.lstMemo.ImeMode = CType(resources.GetObject("lstMemo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstMemo.IntegralHeight = CType(resources.GetObject("lstMemo.IntegralHeight"), Boolean)
        Me.lstMemo.ItemHeight = CType(resources.GetObject("lstMemo.ItemHeight"), Integer)
        Me.lstMemo.Location = CType(resources.GetObject("lstMemo.Location"), System.Drawing.Point)
        Me.lstMemo.Name = "lstMemo"
        Me.lstMemo.RightToLeft = CType(resources.GetObject("lstMemo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstMemo.ScrollAlwaysVisible = CType(resources.GetObject("lstMemo.ScrollAlwaysVisible"), Boolean)
        Me.lstMemo.Size = CType(resources.GetObject("lstMemo.Size"), System.Drawing.Size)
        Me.lstMemo.TabIndex = CType(resources.GetObject("lstMemo.TabIndex"), Integer)
        Me.lstMemo.Visible = CType(resources.GetObject("lstMemo.Visible"), Boolean)
        '
        'chkUseTree
        '
        Me.chkUseTree.AccessibleDescription = resources.GetString("chkUseTree.AccessibleDescription")
        Me.chkUseTree.AccessibleName = resources.GetString("chkUseTree.AccessibleName")
        Me.chkUseTree.Anchor = CType(resources.GetObject("chkUseTree.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkUseTree.Appearance = CType(resources.GetObject("chkUseTree.Appearance"), System.Windows.Forms.Appearance)
        Me.chkUseTree.BackgroundImage = CType(resources.GetObject("chkUseTree.BackgroundImage"), System.Drawing.Image)
        Me.chkUseTree.CheckAlign = CType(resources.GetObject("chkUseTree.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkUseTree.Dock = CType(resources.GetObject("chkUseTree.Dock"), System.Windows.Forms.DockStyle)
        Me.chkUseTree.Enabled = CType(resources.GetObject("chkUseTree.Enabled"), Boolean)
        Me.chkUseTree.FlatStyle = CType(resources.GetObject("chkUseTree.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkUseTree.Font = CType(resources.GetObject("chkUseTree.Font"), System.Drawing.Font)
        Me.chkUseTree.Image = CType(resources.GetObject("chkUseTree.Image"), System.Drawing.Image)
        Me.chkUseTree.ImageAlign = CType(resources.GetObject("chkUseTree.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkUseTree.ImageIndex = CType(resources.GetObject("chkUseTree.ImageIndex"), Integer)
        Me.chkUseTree.ImeMode = CType(resources.GetObject("chkUseTree.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkUseTree.Location = CType(resources.GetObject("chkUseTree.Location"), System.Drawing.Point)
        Me.chkUseTree.Name = "chkUseTree"
        Me.chkUseTree.RightToLeft = CType(resources.GetObject("chkUseTree.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkUseTree.Size = CType(resources.GetObject("chkUseTree.Size"), System.Drawing.Size)
        Me.chkUseTree.TabIndex = CType(resources.GetObject("chkUseTree.TabIndex"), Integer)
        Me.chkUseTree.Text = resources.GetString("chkUseTree.Text")
        Me.chkUseTree.TextAlign = CType(resources.GetObject("chkUseTree.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkUseTree.Visible = CType(resources.GetObject("chkUseTree.Visible"), Boolean)
        '
        'trvGroup
        '
        Me.trvGroup.AccessibleDescription = resources.GetString("trvGroup.AccessibleDescription")
        Me.trvGroup.AccessibleName = resources.GetString("trvGroup.AccessibleName")
        Me.trvGroup.AllowDrop = True
        Me.trvGroup.Anchor = CType(resources.GetObject("trvGroup.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.trvGroup.BackgroundImage = CType(resources.GetObject("trvGroup.BackgroundImage"), System.Drawing.Image)
        Me.trvGroup.Dock = CType(resources.GetObject("trvGroup.Dock"), System.Windows.Forms.DockStyle)
        Me.trvGroup.Enabled = CType(resources.GetObject("trvGroup.Enabled"), Boolean)
        Me.trvGroup.Font = CType(resources.GetObject("trvGroup.Font"), System.Drawing.Font)
        Me.trvGroup.HideSelection = False
        Me.trvGroup.ImageIndex = CType(resources.GetObject("trvGroup.ImageIndex"), Integer)
        Me.trvGroup.ImeMode = CType(resources.GetObject("trvGroup.ImeMode"), System.Windows.Forms.ImeMode)
        Me.trvGroup.Indent = CType(resources.GetObject("trvGroup.Indent"), Integer)
        Me.trvGroup.ItemHeight = CType(resources.GetObject("trvGroup.ItemHeight"), Integer)
        Me.trvGroup.Location = CType(resources.GetObject("trvGroup.Location"), System.Drawing.Point)
        Me.trvGroup.Name = "trvGroup"
        Me.trvGroup.RightToLeft = CType(resources.GetObject("trvGroup.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.trvGroup.SelectedImageIndex = CType(resources.GetObject("trvGroup.SelectedImageIndex"), Integer)
        Me.trvGroup.Size = CType(resources.GetObject("trvGroup.Size"), System.Drawing.Size)
        Me.trvGroup.TabIndex = CType(resources.GetObject("trvGroup.TabIndex"), Integer)
        Me.trvGroup.Text = resources.GetString("trvGroup.Text")
        Me.trvGroup.Visible = CType(resources.GetObject("trvGroup.Visible"), Boolean)
        '
        'imgLstTree
        '
        Me.imgLstTree.ImageSize = CType(resources.GetObject("imgLstTree.ImageSize"), System.Drawing.Size)
        Me.imgLstTree.ImageStream = CType(resources.GetObject("imgLstTree.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstTree.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmImport
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.chkUseTree)
        Me.Controls.Add(Me.lstMemo)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.trvGroup)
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
        Me.Name = "frmImport"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents lstMemo As System.Windows.Forms.ListBox
    Friend WithEvents chkUseTree As System.Windows.Forms.CheckBox
    Friend WithEvents trvGroup As System.Windows.Forms.TreeView
    Friend WithEvents imgLstTree As System.Windows.Forms.ImageList

    Private components As System.ComponentModel.IContainer

End Class
