<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntryAccount
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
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
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents grpBoxMain As System.Windows.Forms.GroupBox
    Friend WithEvents vasAccount As FarPoint.Win.Spread.FpSpread
    Friend WithEvents vasAccount_Sheet1 As FarPoint.Win.Spread.SheetView
    Private components As System.ComponentModel.IContainer

    'Required by the Windows Form Designer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEntryAccount))
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpBoxMain = New System.Windows.Forms.GroupBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnInsert = New System.Windows.Forms.Button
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
        Me.vasAccount = New FarPoint.Win.Spread.FpSpread
        Me.vasAccount_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grpBoxMain.SuspendLayout()
        CType(Me.vasAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vasAccount_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'grpBoxMain
        '
        Me.grpBoxMain.AccessibleDescription = resources.GetString("grpBoxMain.AccessibleDescription")
        Me.grpBoxMain.AccessibleName = resources.GetString("grpBoxMain.AccessibleName")
        Me.grpBoxMain.Anchor = CType(resources.GetObject("grpBoxMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpBoxMain.BackgroundImage = CType(resources.GetObject("grpBoxMain.BackgroundImage"), System.Drawing.Image)
        Me.grpBoxMain.Controls.Add(Me.btnDelete)
        Me.grpBoxMain.Controls.Add(Me.btnUpdate)
        Me.grpBoxMain.Controls.Add(Me.btnInsert)
        Me.grpBoxMain.Controls.Add(Me.lblFix4)
        Me.grpBoxMain.Controls.Add(Me.lblFix3)
        Me.grpBoxMain.Controls.Add(Me.lblFix2)
        Me.grpBoxMain.Controls.Add(Me.lblFix1)
        Me.grpBoxMain.Controls.Add(Me.rdBtn3)
        Me.grpBoxMain.Controls.Add(Me.rdBtn2)
        Me.grpBoxMain.Controls.Add(Me.rdBtn1)
        Me.grpBoxMain.Controls.Add(Me.txtPassword2)
        Me.grpBoxMain.Controls.Add(Me.txtPassword1)
        Me.grpBoxMain.Controls.Add(Me.txtAccunt)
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
        'btnDelete
        '
        Me.btnDelete.AccessibleDescription = resources.GetString("btnDelete.AccessibleDescription")
        Me.btnDelete.AccessibleName = resources.GetString("btnDelete.AccessibleName")
        Me.btnDelete.Anchor = CType(resources.GetObject("btnDelete.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackgroundImage = CType(resources.GetObject("btnDelete.BackgroundImage"), System.Drawing.Image)
        Me.btnDelete.Dock = CType(resources.GetObject("btnDelete.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDelete.Enabled = CType(resources.GetObject("btnDelete.Enabled"), Boolean)
        Me.btnDelete.FlatStyle = CType(resources.GetObject("btnDelete.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDelete.Font = CType(resources.GetObject("btnDelete.Font"), System.Drawing.Font)
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageAlign = CType(resources.GetObject("btnDelete.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDelete.ImageIndex = CType(resources.GetObject("btnDelete.ImageIndex"), Integer)
        Me.btnDelete.ImeMode = CType(resources.GetObject("btnDelete.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDelete.Location = CType(resources.GetObject("btnDelete.Location"), System.Drawing.Point)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RightToLeft = CType(resources.GetObject("btnDelete.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDelete.Size = CType(resources.GetObject("btnDelete.Size"), System.Drawing.Size)
        Me.btnDelete.TabIndex = CType(resources.GetObject("btnDelete.TabIndex"), Integer)
        Me.btnDelete.Text = resources.GetString("btnDelete.Text")
        Me.btnDelete.TextAlign = CType(resources.GetObject("btnDelete.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDelete.Visible = CType(resources.GetObject("btnDelete.Visible"), Boolean)
        '
        'btnUpdate
        '
        Me.btnUpdate.AccessibleDescription = resources.GetString("btnUpdate.AccessibleDescription")
        Me.btnUpdate.AccessibleName = resources.GetString("btnUpdate.AccessibleName")
        Me.btnUpdate.Anchor = CType(resources.GetObject("btnUpdate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.BackgroundImage = CType(resources.GetObject("btnUpdate.BackgroundImage"), System.Drawing.Image)
        Me.btnUpdate.Dock = CType(resources.GetObject("btnUpdate.Dock"), System.Windows.Forms.DockStyle)
        Me.btnUpdate.Enabled = CType(resources.GetObject("btnUpdate.Enabled"), Boolean)
        Me.btnUpdate.FlatStyle = CType(resources.GetObject("btnUpdate.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnUpdate.Font = CType(resources.GetObject("btnUpdate.Font"), System.Drawing.Font)
        Me.btnUpdate.Image = CType(resources.GetObject("btnUpdate.Image"), System.Drawing.Image)
        Me.btnUpdate.ImageAlign = CType(resources.GetObject("btnUpdate.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnUpdate.ImageIndex = CType(resources.GetObject("btnUpdate.ImageIndex"), Integer)
        Me.btnUpdate.ImeMode = CType(resources.GetObject("btnUpdate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnUpdate.Location = CType(resources.GetObject("btnUpdate.Location"), System.Drawing.Point)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.RightToLeft = CType(resources.GetObject("btnUpdate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnUpdate.Size = CType(resources.GetObject("btnUpdate.Size"), System.Drawing.Size)
        Me.btnUpdate.TabIndex = CType(resources.GetObject("btnUpdate.TabIndex"), Integer)
        Me.btnUpdate.Text = resources.GetString("btnUpdate.Text")
        Me.btnUpdate.TextAlign = CType(resources.GetObject("btnUpdate.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnUpdate.Visible = CType(resources.GetObject("btnUpdate.Visible"), Boolean)
        '
        'btnInsert
        '
        Me.btnInsert.AccessibleDescription = resources.GetString("btnInsert.AccessibleDescription")
        Me.btnInsert.AccessibleName = resources.GetString("btnInsert.AccessibleName")
        Me.btnInsert.Anchor = CType(resources.GetObject("btnInsert.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnInsert.BackgroundImage = CType(resources.GetObject("btnInsert.BackgroundImage"), System.Drawing.Image)
        Me.btnInsert.Dock = CType(resources.GetObject("btnInsert.Dock"), System.Windows.Forms.DockStyle)
        Me.btnInsert.Enabled = CType(resources.GetObject("btnInsert.Enabled"), Boolean)
        Me.btnInsert.FlatStyle = CType(resources.GetObject("btnInsert.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnInsert.Font = CType(resources.GetObject("btnInsert.Font"), System.Drawing.Font)
        Me.btnInsert.Image = CType(resources.GetObject("btnInsert.Image"), System.Drawing.Image)
        Me.btnInsert.ImageAlign = CType(resources.GetObject("btnInsert.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnInsert.ImageIndex = CType(resources.GetObject("btnInsert.ImageIndex"), Integer)
        Me.btnInsert.ImeMode = CType(resources.GetObject("btnInsert.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnInsert.Location = CType(resources.GetObject("btnInsert.Location"), System.Drawing.Point)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.RightToLeft = CType(resources.GetObject("btnInsert.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnInsert.Size = CType(resources.GetObject("btnInsert.Size"), System.Drawing.Size)
        Me.btnInsert.TabIndex = CType(resources.GetObject("btnInsert.TabIndex"), Integer)
        Me.btnInsert.Text = resources.GetString("btnInsert.Text")
        Me.btnInsert.TextAlign = CType(resources.GetObject("btnInsert.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnInsert.Visible = CType(resources.GetObject("btnInsert.Visible"), Boolean)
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
        Me.rdBtn1.Checked = True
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
        Me.rdBtn1.TabStop = True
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
        'vasAccount
        '
        Me.vasAccount.About = "2.5.1013.2002"
        Me.vasAccount.AccessibleDescription = resources.GetString("vasAccount.AccessibleDescription")
        Me.vasAccount.AccessibleName = resources.GetString("vasAccount.AccessibleName")
        Me.vasAccount.Anchor = CType(resources.GetObject("vasAccount.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.vasAccount.BackColor = System.Drawing.SystemColors.Control
        Me.vasAccount.BackgroundImage = CType(resources.GetObject("vasAccount.BackgroundImage"), System.Drawing.Image)
        Me.vasAccount.Dock = CType(resources.GetObject("vasAccount.Dock"), System.Windows.Forms.DockStyle)
        Me.vasAccount.Enabled = CType(resources.GetObject("vasAccount.Enabled"), Boolean)
        Me.vasAccount.Font = CType(resources.GetObject("vasAccount.Font"), System.Drawing.Font)
        Me.vasAccount.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.vasAccount.ImeMode = CType(resources.GetObject("vasAccount.ImeMode"), System.Windows.Forms.ImeMode)
        Me.vasAccount.Location = CType(resources.GetObject("vasAccount.Location"), System.Drawing.Point)
        Me.vasAccount.Name = "vasAccount"
        Me.vasAccount.RightToLeft = CType(resources.GetObject("vasAccount.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.vasAccount.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.vasAccount_Sheet1})
        Me.vasAccount.Size = CType(resources.GetObject("vasAccount.Size"), System.Drawing.Size)
        Me.vasAccount.TabIndex = CType(resources.GetObject("vasAccount.TabIndex"), Integer)
        Me.vasAccount.Visible = CType(resources.GetObject("vasAccount.Visible"), Boolean)
        '
        'vasAccount_Sheet1
        '
        Me.vasAccount_Sheet1.Reset()
        Me.vasAccount_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.vasAccount_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.vasAccount_Sheet1.ColumnCount = 4
        Me.vasAccount_Sheet1.RowCount = 100
        Me.vasAccount_Sheet1.ColumnHeader.Columns.Default.Resizable = True
        Me.vasAccount_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.vasAccount_Sheet1.Columns.Default.Resizable = True
        Me.vasAccount_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.vasAccount_Sheet1.Columns.Get(0).Width = 92.0!
        Me.vasAccount_Sheet1.Columns.Get(1).Width = 92.0!
        Me.vasAccount_Sheet1.Columns.Get(2).Width = 58.0!
        Me.vasAccount_Sheet1.Columns.Get(3).Visible = False
        TextCellType4.MaxLength = 60
        Me.vasAccount_Sheet1.DefaultStyle.CellType = TextCellType4
        Me.vasAccount_Sheet1.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.vasAccount_Sheet1.DefaultStyle.Locked = False
        Me.vasAccount_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.vasAccount_Sheet1.FrozenColumnCount = 3
        Me.vasAccount_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.vasAccount_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.vasAccount_Sheet1.RowHeader.Columns.Get(0).Width = 39.0!
        Me.vasAccount_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.vasAccount_Sheet1.Rows.Default.Height = 17.0!
        Me.vasAccount_Sheet1.Rows.Default.Resizable = False
        Me.vasAccount_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(1).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(2).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(3).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(4).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(5).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(6).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(7).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(8).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(9).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(10).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(11).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(12).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(13).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(14).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(15).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(16).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(17).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(18).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(19).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(20).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(21).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(22).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(23).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(24).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(25).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(26).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(27).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(28).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(29).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(30).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(31).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(32).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(33).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(34).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(35).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(36).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(37).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(38).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(39).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(40).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(41).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(42).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(43).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(44).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(45).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(46).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(47).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(48).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(49).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(50).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(51).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(52).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(53).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(54).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(55).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(56).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(57).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(58).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(59).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(60).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(61).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(62).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(63).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(64).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(65).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(66).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(67).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(68).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(69).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(70).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(71).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(72).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(73).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(74).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(75).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(76).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(77).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(78).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(79).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(80).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(81).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(82).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(83).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(84).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(85).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(86).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(87).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(88).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(89).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(90).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(91).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(92).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(93).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(94).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(95).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(96).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(97).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(98).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.Rows.Get(99).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.vasAccount_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.vasAccount_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        ' Formulas and custom names must be saved with A1 reference style
        Me.vasAccount_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.vasAccount.SetViewportLeftColumn(0, 0, 3)
        Me.vasAccount.SetActiveViewport(0, 0, -1)
        '
        'frmEntryAccount
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.vasAccount)
        Me.Controls.Add(Me.grpBoxMain)
        Me.Controls.Add(Me.btnClose)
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
        Me.Name = "frmEntryAccount"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.grpBoxMain.ResumeLayout(False)
        CType(Me.vasAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vasAccount_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
