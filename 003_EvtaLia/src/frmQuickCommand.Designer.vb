Partial Class frmQuickCommand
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
    Private components As System.ComponentModel.IContainer
    Friend WithEvents picPanel1 As System.Windows.Forms.PictureBox
    Friend WithEvents picPanel2 As System.Windows.Forms.PictureBox
    Friend WithEvents picPanel3 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip3 As System.Windows.Forms.ToolTip
    Friend WithEvents picPanel4 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip4 As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQuickCommand))
        Me.picPanel1 = New System.Windows.Forms.PictureBox
        Me.picPanel2 = New System.Windows.Forms.PictureBox
        Me.picPanel3 = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picPanel4 = New System.Windows.Forms.PictureBox
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip4 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'picPanel1
        '
        Me.picPanel1.AccessibleDescription = resources.GetString("picPanel1.AccessibleDescription")
        Me.picPanel1.AccessibleName = resources.GetString("picPanel1.AccessibleName")
        Me.picPanel1.Anchor = CType(resources.GetObject("picPanel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picPanel1.BackgroundImage = CType(resources.GetObject("picPanel1.BackgroundImage"), System.Drawing.Image)
        Me.picPanel1.Dock = CType(resources.GetObject("picPanel1.Dock"), System.Windows.Forms.DockStyle)
        Me.picPanel1.Enabled = CType(resources.GetObject("picPanel1.Enabled"), Boolean)
        Me.picPanel1.Font = CType(resources.GetObject("picPanel1.Font"), System.Drawing.Font)
        Me.picPanel1.Image = CType(resources.GetObject("picPanel1.Image"), System.Drawing.Image)
        Me.picPanel1.ImeMode = CType(resources.GetObject("picPanel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picPanel1.Location = CType(resources.GetObject("picPanel1.Location"), System.Drawing.Point)
        Me.picPanel1.Name = "picPanel1"
        Me.picPanel1.RightToLeft = CType(resources.GetObject("picPanel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picPanel1.Size = CType(resources.GetObject("picPanel1.Size"), System.Drawing.Size)
        Me.picPanel1.SizeMode = CType(resources.GetObject("picPanel1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picPanel1.TabIndex = CType(resources.GetObject("picPanel1.TabIndex"), Integer)
        Me.picPanel1.TabStop = False
        Me.picPanel1.Text = resources.GetString("picPanel1.Text")
        Me.ToolTip3.SetToolTip(Me.picPanel1, resources.GetString("picPanel1.ToolTip"))
        Me.ToolTip4.SetToolTip(Me.picPanel1, resources.GetString("picPanel1.ToolTip1"))
        Me.ToolTip2.SetToolTip(Me.picPanel1, resources.GetString("picPanel1.ToolTip2"))
        Me.ToolTip1.SetToolTip(Me.picPanel1, resources.GetString("picPanel1.ToolTip3"))
        Me.picPanel1.Visible = CType(resources.GetObject("picPanel1.Visible"), Boolean)
        '
        'picPanel2
        '
        Me.picPanel2.AccessibleDescription = resources.GetString("picPanel2.AccessibleDescription")
        Me.picPanel2.AccessibleName = resources.GetString("picPanel2.AccessibleName")
        Me.picPanel2.Anchor = CType(resources.GetObject("picPanel2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picPanel2.BackgroundImage = CType(resources.GetObject("picPanel2.BackgroundImage"), System.Drawing.Image)
        Me.picPanel2.Dock = CType(resources.GetObject("picPanel2.Dock"), System.Windows.Forms.DockStyle)
        Me.picPanel2.Enabled = CType(resources.GetObject("picPanel2.Enabled"), Boolean)
        Me.picPanel2.Font = CType(resources.GetObject("picPanel2.Font"), System.Drawing.Font)
        Me.picPanel2.Image = CType(resources.GetObject("picPanel2.Image"), System.Drawing.Image)
        Me.picPanel2.ImeMode = CType(resources.GetObject("picPanel2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picPanel2.Location = CType(resources.GetObject("picPanel2.Location"), System.Drawing.Point)
        Me.picPanel2.Name = "picPanel2"
        Me.picPanel2.RightToLeft = CType(resources.GetObject("picPanel2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picPanel2.Size = CType(resources.GetObject("picPanel2.Size"), System.Drawing.Size)
        Me.picPanel2.SizeMode = CType(resources.GetObject("picPanel2.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picPanel2.TabIndex = CType(resources.GetObject("picPanel2.TabIndex"), Integer)
        Me.picPanel2.TabStop = False
        Me.picPanel2.Text = resources.GetString("picPanel2.Text")
        Me.ToolTip3.SetToolTip(Me.picPanel2, resources.GetString("picPanel2.ToolTip"))
        Me.ToolTip4.SetToolTip(Me.picPanel2, resources.GetString("picPanel2.ToolTip1"))
        Me.ToolTip2.SetToolTip(Me.picPanel2, resources.GetString("picPanel2.ToolTip2"))
        Me.ToolTip1.SetToolTip(Me.picPanel2, resources.GetString("picPanel2.ToolTip3"))
        Me.picPanel2.Visible = CType(resources.GetObject("picPanel2.Visible"), Boolean)
        '
        'picPanel3
        '
        Me.picPanel3.AccessibleDescription = resources.GetString("picPanel3.AccessibleDescription")
        Me.picPanel3.AccessibleName = resources.GetString("picPanel3.AccessibleName")
        Me.picPanel3.Anchor = CType(resources.GetObject("picPanel3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picPanel3.BackgroundImage = CType(resources.GetObject("picPanel3.BackgroundImage"), System.Drawing.Image)
        Me.picPanel3.Dock = CType(resources.GetObject("picPanel3.Dock"), System.Windows.Forms.DockStyle)
        Me.picPanel3.Enabled = CType(resources.GetObject("picPanel3.Enabled"), Boolean)
        Me.picPanel3.Font = CType(resources.GetObject("picPanel3.Font"), System.Drawing.Font)
        Me.picPanel3.Image = CType(resources.GetObject("picPanel3.Image"), System.Drawing.Image)
        Me.picPanel3.ImeMode = CType(resources.GetObject("picPanel3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picPanel3.Location = CType(resources.GetObject("picPanel3.Location"), System.Drawing.Point)
        Me.picPanel3.Name = "picPanel3"
        Me.picPanel3.RightToLeft = CType(resources.GetObject("picPanel3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picPanel3.Size = CType(resources.GetObject("picPanel3.Size"), System.Drawing.Size)
        Me.picPanel3.SizeMode = CType(resources.GetObject("picPanel3.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picPanel3.TabIndex = CType(resources.GetObject("picPanel3.TabIndex"), Integer)
        Me.picPanel3.TabStop = False
        Me.picPanel3.Text = resources.GetString("picPanel3.Text")
        Me.ToolTip3.SetToolTip(Me.picPanel3, resources.GetString("picPanel3.ToolTip"))
        Me.ToolTip4.SetToolTip(Me.picPanel3, resources.GetString("picPanel3.ToolTip1"))
        Me.ToolTip2.SetToolTip(Me.picPanel3, resources.GetString("picPanel3.ToolTip2"))
        Me.ToolTip1.SetToolTip(Me.picPanel3, resources.GetString("picPanel3.ToolTip3"))
        Me.picPanel3.Visible = CType(resources.GetObject("picPanel3.Visible"), Boolean)
        '
        'picPanel4
        '
        Me.picPanel4.AccessibleDescription = resources.GetString("picPanel4.AccessibleDescription")
        Me.picPanel4.AccessibleName = resources.GetString("picPanel4.AccessibleName")
        Me.picPanel4.Anchor = CType(resources.GetObject("picPanel4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picPanel4.BackgroundImage = CType(resources.GetObject("picPanel4.BackgroundImage"), System.Drawing.Image)
        Me.picPanel4.Dock = CType(resources.GetObject("picPanel4.Dock"), System.Windows.Forms.DockStyle)
        Me.picPanel4.Enabled = CType(resources.GetObject("picPanel4.Enabled"), Boolean)
        Me.picPanel4.Font = CType(resources.GetObject("picPanel4.Font"), System.Drawing.Font)
        Me.picPanel4.Image = CType(resources.GetObject("picPanel4.Image"), System.Drawing.Image)
        Me.picPanel4.ImeMode = CType(resources.GetObject("picPanel4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picPanel4.Location = CType(resources.GetObject("picPanel4.Location"), System.Drawing.Point)
        Me.picPanel4.Name = "picPanel4"
        Me.picPanel4.RightToLeft = CType(resources.GetObject("picPanel4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picPanel4.Size = CType(resources.GetObject("picPanel4.Size"), System.Drawing.Size)
        Me.picPanel4.SizeMode = CType(resources.GetObject("picPanel4.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picPanel4.TabIndex = CType(resources.GetObject("picPanel4.TabIndex"), Integer)
        Me.picPanel4.TabStop = False
        Me.picPanel4.Text = resources.GetString("picPanel4.Text")
        Me.ToolTip3.SetToolTip(Me.picPanel4, resources.GetString("picPanel4.ToolTip"))
        Me.ToolTip4.SetToolTip(Me.picPanel4, resources.GetString("picPanel4.ToolTip1"))
        Me.ToolTip2.SetToolTip(Me.picPanel4, resources.GetString("picPanel4.ToolTip2"))
        Me.ToolTip1.SetToolTip(Me.picPanel4, resources.GetString("picPanel4.ToolTip3"))
        Me.picPanel4.Visible = CType(resources.GetObject("picPanel4.Visible"), Boolean)
        '
        'frmQuickCommand
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScale = False
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.picPanel4)
        Me.Controls.Add(Me.picPanel3)
        Me.Controls.Add(Me.picPanel2)
        Me.Controls.Add(Me.picPanel1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmQuickCommand"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.ToolTip4.SetToolTip(Me, resources.GetString("$this.ToolTip1"))
        Me.ToolTip2.SetToolTip(Me, resources.GetString("$this.ToolTip2"))
        Me.ToolTip3.SetToolTip(Me, resources.GetString("$this.ToolTip3"))
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
End Class
