Option Strict Off
Option Explicit On
Partial Class frmChgMode
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Friend WithEvents pnlMode As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rdBtnMulti As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtnSingle As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnEntry As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmChgMode))
		Me.pnlMode = New System.Windows.Forms.Panel
		Me.Label4 = New System.Windows.Forms.Label
		Me.rdBtnMulti = New System.Windows.Forms.RadioButton
		Me.rdBtnSingle = New System.Windows.Forms.RadioButton
		Me.Label1 = New System.Windows.Forms.Label
		Me.btnExit = New System.Windows.Forms.Button
		Me.btnEntry = New System.Windows.Forms.Button
		Me.pnlMode.SuspendLayout()
		Me.SuspendLayout()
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
		Me.pnlMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.pnlMode.Controls.Add(Me.Label4)
		Me.pnlMode.Controls.Add(Me.rdBtnMulti)
		Me.pnlMode.Controls.Add(Me.rdBtnSingle)
		Me.pnlMode.Controls.Add(Me.Label1)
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
		'rdBtnSingle
		'
		Me.rdBtnSingle.AccessibleDescription = resources.GetString("rdBtnSingle.AccessibleDescription")
		Me.rdBtnSingle.AccessibleName = resources.GetString("rdBtnSingle.AccessibleName")
		Me.rdBtnSingle.Anchor = CType(resources.GetObject("rdBtnSingle.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.rdBtnSingle.Appearance = CType(resources.GetObject("rdBtnSingle.Appearance"), System.Windows.Forms.Appearance)
		Me.rdBtnSingle.BackgroundImage = CType(resources.GetObject("rdBtnSingle.BackgroundImage"), System.Drawing.Image)
		Me.rdBtnSingle.CheckAlign = CType(resources.GetObject("rdBtnSingle.CheckAlign"), System.Drawing.ContentAlignment)
		Me.rdBtnSingle.Checked = True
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
		Me.rdBtnSingle.TabStop = True
		Me.rdBtnSingle.Text = resources.GetString("rdBtnSingle.Text")
		Me.rdBtnSingle.TextAlign = CType(resources.GetObject("rdBtnSingle.TextAlign"), System.Drawing.ContentAlignment)
		Me.rdBtnSingle.Visible = CType(resources.GetObject("rdBtnSingle.Visible"), Boolean)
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
		'frmChgMode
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
		Me.Controls.Add(Me.pnlMode)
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
		Me.Name = "frmChgMode"
		Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
		Me.Text = resources.GetString("$this.Text")
		Me.pnlMode.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
