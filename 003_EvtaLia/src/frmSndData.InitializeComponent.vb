Imports CommABPM.RecData1
Imports System.Data.OleDb
Imports CommABPM.InxPro
Imports CommABPM.InxPro.cM_Measure
Imports CommABPM.InxPro.cF_Measure

Partial Public Class frmSndData
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSndData))
        Me.picCheck4 = New System.Windows.Forms.PictureBox
        Me.lblProgress4 = New System.Windows.Forms.Label
        Me.picCheck3 = New System.Windows.Forms.PictureBox
        Me.lblProgress3 = New System.Windows.Forms.Label
        Me.lblProgress = New System.Windows.Forms.Label
        Me.picCheck2 = New System.Windows.Forms.PictureBox
        Me.lblProgress2 = New System.Windows.Forms.Label
        Me.picCheck1 = New System.Windows.Forms.PictureBox
        Me.lblProgress1 = New System.Windows.Forms.Label
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.tabCntMain = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.lblFirstMsg = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.txtMach = New System.Windows.Forms.TextBox
        Me.lblFix23 = New System.Windows.Forms.Label
        Me.cmbTime = New System.Windows.Forms.ComboBox
        Me.lblFix21 = New System.Windows.Forms.Label
        Me.cmbFirstPrs = New System.Windows.Forms.ComboBox
        Me.cmbClear = New System.Windows.Forms.ComboBox
        Me.lblFix17 = New System.Windows.Forms.Label
        Me.cmbBuzzer = New System.Windows.Forms.ComboBox
        Me.lblFix16 = New System.Windows.Forms.Label
        Me.cmbDisp = New System.Windows.Forms.ComboBox
        Me.lblFix15 = New System.Windows.Forms.Label
        Me.lblFix12 = New System.Windows.Forms.Label
        Me.txtRecorderID = New System.Windows.Forms.TextBox
        Me.cmbCuffSize = New System.Windows.Forms.ComboBox
        Me.lblFix14 = New System.Windows.Forms.Label
        Me.lblFix13 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.btnSndCancel2 = New System.Windows.Forms.Button
        Me.btnSndRetry2 = New System.Windows.Forms.Button
        Me.lblStatus2 = New System.Windows.Forms.Label
        Me.picImage2 = New System.Windows.Forms.PictureBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.btnSndCancel = New System.Windows.Forms.Button
        Me.btnSndRetry = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.lblMeasDetail1 = New System.Windows.Forms.Label
        Me.rdBtnMode2 = New System.Windows.Forms.RadioButton
        Me.lblMeasDetail3 = New System.Windows.Forms.Label
        Me.lblMeasDetail2 = New System.Windows.Forms.Label
        Me.rdBtnMode1 = New System.Windows.Forms.RadioButton
        Me.rdBtnMode3 = New System.Windows.Forms.RadioButton
        Me.grpBoxFree = New System.Windows.Forms.GroupBox
        Me.chkUseMode = New System.Windows.Forms.CheckBox
        Me.vasTimeSet1 = New FarPoint.Win.Spread.FpSpread
        Me.vasTimeSet1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.cmbID = New System.Windows.Forms.ComboBox
        Me.cmbMode = New System.Windows.Forms.ComboBox
        Me.vasTimeSet2 = New FarPoint.Win.Spread.FpSpread
        Me.vasTimeSet2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.btnSaveCancel = New System.Windows.Forms.Button
        Me.lstMemo = New System.Windows.Forms.ListBox
        Me.lblMsg = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cmbSex = New System.Windows.Forms.ComboBox
        Me.lblFix11 = New System.Windows.Forms.Label
        Me.txtNameFirst = New System.Windows.Forms.TextBox
        Me.cmbMeasID = New System.Windows.Forms.ComboBox
        Me.cmbMeasMode = New System.Windows.Forms.ComboBox
        Me.lblFix22 = New System.Windows.Forms.Label
        Me.btnNewEntryCancel = New System.Windows.Forms.Button
        Me.lblIDNew = New System.Windows.Forms.Label
        Me.dtpBirth = New System.Windows.Forms.DateTimePicker
        Me.btnNewEntry = New System.Windows.Forms.Button
        Me.lblFix8 = New System.Windows.Forms.Label
        Me.lblFix7 = New System.Windows.Forms.Label
        Me.lblFix6 = New System.Windows.Forms.Label
        Me.txtNameLast = New System.Windows.Forms.TextBox
        Me.txtKarte = New System.Windows.Forms.TextBox
        Me.lblFix10 = New System.Windows.Forms.Label
        Me.lblFix9 = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrev = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.picCheck5 = New System.Windows.Forms.PictureBox
        Me.lblProgress5 = New System.Windows.Forms.Label
        Me.imgLstTree = New System.Windows.Forms.ImageList(Me.components)
        Me.lblProgress6 = New System.Windows.Forms.Label
        Me.picCheck6 = New System.Windows.Forms.PictureBox
        Me.pnlMain.SuspendLayout()
        Me.tabCntMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.grpBoxFree.SuspendLayout()
        CType(Me.vasTimeSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vasTimeSet1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vasTimeSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vasTimeSet2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        'picCheck4
        Me.picCheck4.AccessibleDescription = resources.GetString("picCheck4.AccessibleDescription")
        Me.picCheck4.AccessibleName = resources.GetString("picCheck4.AccessibleName")
        Me.picCheck4.Anchor = CType(resources.GetObject("picCheck4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picCheck4.BackgroundImage = CType(resources.GetObject("picCheck4.BackgroundImage"), System.Drawing.Image)
        Me.picCheck4.Dock = CType(resources.GetObject("picCheck4.Dock"), System.Windows.Forms.DockStyle)
        Me.picCheck4.Enabled = CType(resources.GetObject("picCheck4.Enabled"), Boolean)
        Me.picCheck4.Font = CType(resources.GetObject("picCheck4.Font"), System.Drawing.Font)
        Me.picCheck4.Image = CType(resources.GetObject("picCheck4.Image"), System.Drawing.Image)
        Me.picCheck4.ImeMode = CType(resources.GetObject("picCheck4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picCheck4.Location = CType(resources.GetObject("picCheck4.Location"), System.Drawing.Point)
        Me.picCheck4.Name = "picCheck4"
        Me.picCheck4.RightToLeft = CType(resources.GetObject("picCheck4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picCheck4.Size = CType(resources.GetObject("picCheck4.Size"), System.Drawing.Size)
        Me.picCheck4.SizeMode = CType(resources.GetObject("picCheck4.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picCheck4.TabIndex = CType(resources.GetObject("picCheck4.TabIndex"), Integer)
        Me.picCheck4.TabStop = False
        Me.picCheck4.Text = resources.GetString("picCheck4.Text")
        Me.picCheck4.Visible = CType(resources.GetObject("picCheck4.Visible"), Boolean)
        'lblProgress4
        Me.lblProgress4.AccessibleDescription = resources.GetString("lblProgress4.AccessibleDescription")
        Me.lblProgress4.AccessibleName = resources.GetString("lblProgress4.AccessibleName")
        Me.lblProgress4.Anchor = CType(resources.GetObject("lblProgress4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblProgress4.AutoSize = CType(resources.GetObject("lblProgress4.AutoSize"), Boolean)
        Me.lblProgress4.Dock = CType(resources.GetObject("lblProgress4.Dock"), System.Windows.Forms.DockStyle)
        Me.lblProgress4.Enabled = CType(resources.GetObject("lblProgress4.Enabled"), Boolean)
        Me.lblProgress4.Font = CType(resources.GetObject("lblProgress4.Font"), System.Drawing.Font)
        Me.lblProgress4.Image = CType(resources.GetObject("lblProgress4.Image"), System.Drawing.Image)
        Me.lblProgress4.ImageAlign = CType(resources.GetObject("lblProgress4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblProgress4.ImageIndex = CType(resources.GetObject("lblProgress4.ImageIndex"), Integer)
        Me.lblProgress4.ImeMode = CType(resources.GetObject("lblProgress4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblProgress4.Location = CType(resources.GetObject("lblProgress4.Location"), System.Drawing.Point)
        Me.lblProgress4.Name = "lblProgress4"
        Me.lblProgress4.RightToLeft = CType(resources.GetObject("lblProgress4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblProgress4.Size = CType(resources.GetObject("lblProgress4.Size"), System.Drawing.Size)
        Me.lblProgress4.TabIndex = CType(resources.GetObject("lblProgress4.TabIndex"), Integer)
        Me.lblProgress4.Text = resources.GetString("lblProgress4.Text")
        Me.lblProgress4.TextAlign = CType(resources.GetObject("lblProgress4.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblProgress4.Visible = CType(resources.GetObject("lblProgress4.Visible"), Boolean)
        'picCheck3
        Me.picCheck3.AccessibleDescription = resources.GetString("picCheck3.AccessibleDescription")
        Me.picCheck3.AccessibleName = resources.GetString("picCheck3.AccessibleName")
        Me.picCheck3.Anchor = CType(resources.GetObject("picCheck3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picCheck3.BackgroundImage = CType(resources.GetObject("picCheck3.BackgroundImage"), System.Drawing.Image)
        Me.picCheck3.Dock = CType(resources.GetObject("picCheck3.Dock"), System.Windows.Forms.DockStyle)
        Me.picCheck3.Enabled = CType(resources.GetObject("picCheck3.Enabled"), Boolean)
        Me.picCheck3.Font = CType(resources.GetObject("picCheck3.Font"), System.Drawing.Font)
        Me.picCheck3.Image = CType(resources.GetObject("picCheck3.Image"), System.Drawing.Image)
        Me.picCheck3.ImeMode = CType(resources.GetObject("picCheck3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picCheck3.Location = CType(resources.GetObject("picCheck3.Location"), System.Drawing.Point)
        Me.picCheck3.Name = "picCheck3"
        Me.picCheck3.RightToLeft = CType(resources.GetObject("picCheck3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picCheck3.Size = CType(resources.GetObject("picCheck3.Size"), System.Drawing.Size)
        Me.picCheck3.SizeMode = CType(resources.GetObject("picCheck3.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picCheck3.TabIndex = CType(resources.GetObject("picCheck3.TabIndex"), Integer)
        Me.picCheck3.TabStop = False
        Me.picCheck3.Text = resources.GetString("picCheck3.Text")
        Me.picCheck3.Visible = CType(resources.GetObject("picCheck3.Visible"), Boolean)
        'lblProgress3
        Me.lblProgress3.AccessibleDescription = resources.GetString("lblProgress3.AccessibleDescription")
        Me.lblProgress3.AccessibleName = resources.GetString("lblProgress3.AccessibleName")
        Me.lblProgress3.Anchor = CType(resources.GetObject("lblProgress3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblProgress3.AutoSize = CType(resources.GetObject("lblProgress3.AutoSize"), Boolean)
        Me.lblProgress3.Dock = CType(resources.GetObject("lblProgress3.Dock"), System.Windows.Forms.DockStyle)
        Me.lblProgress3.Enabled = CType(resources.GetObject("lblProgress3.Enabled"), Boolean)
        Me.lblProgress3.Font = CType(resources.GetObject("lblProgress3.Font"), System.Drawing.Font)
        Me.lblProgress3.Image = CType(resources.GetObject("lblProgress3.Image"), System.Drawing.Image)
        Me.lblProgress3.ImageAlign = CType(resources.GetObject("lblProgress3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblProgress3.ImageIndex = CType(resources.GetObject("lblProgress3.ImageIndex"), Integer)
        Me.lblProgress3.ImeMode = CType(resources.GetObject("lblProgress3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblProgress3.Location = CType(resources.GetObject("lblProgress3.Location"), System.Drawing.Point)
        Me.lblProgress3.Name = "lblProgress3"
        Me.lblProgress3.RightToLeft = CType(resources.GetObject("lblProgress3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblProgress3.Size = CType(resources.GetObject("lblProgress3.Size"), System.Drawing.Size)
        Me.lblProgress3.TabIndex = CType(resources.GetObject("lblProgress3.TabIndex"), Integer)
        Me.lblProgress3.Text = resources.GetString("lblProgress3.Text")
        Me.lblProgress3.TextAlign = CType(resources.GetObject("lblProgress3.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblProgress3.Visible = CType(resources.GetObject("lblProgress3.Visible"), Boolean)
        'lblProgress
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
        'picCheck2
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
        'lblProgress2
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
        'picCheck1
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
        'lblProgress1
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
        'pnlMain
        Me.pnlMain.AccessibleDescription = resources.GetString("pnlMain.AccessibleDescription")
        Me.pnlMain.AccessibleName = resources.GetString("pnlMain.AccessibleName")
        Me.pnlMain.Anchor = CType(resources.GetObject("pnlMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.AutoScroll = CType(resources.GetObject("pnlMain.AutoScroll"), Boolean)
        Me.pnlMain.AutoScrollMargin = CType(resources.GetObject("pnlMain.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlMain.AutoScrollMinSize = CType(resources.GetObject("pnlMain.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlMain.BackgroundImage = CType(resources.GetObject("pnlMain.BackgroundImage"), System.Drawing.Image)
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMain.Controls.Add(Me.tabCntMain)
        Me.pnlMain.Dock = CType(resources.GetObject("pnlMain.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlMain.Enabled = CType(resources.GetObject("pnlMain.Enabled"), Boolean)
        Me.pnlMain.Font = CType(resources.GetObject("pnlMain.Font"), System.Drawing.Font)
        Me.pnlMain.ImeMode = CType(resources.GetObject("pnlMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlMain.Location = CType(resources.GetObject("pnlMain.Location"), System.Drawing.Point)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.RightToLeft = CType(resources.GetObject("pnlMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlMain.Size = CType(resources.GetObject("pnlMain.Size"), System.Drawing.Size)
        Me.pnlMain.TabIndex = CType(resources.GetObject("pnlMain.TabIndex"), Integer)
        Me.pnlMain.Text = resources.GetString("pnlMain.Text")
        Me.pnlMain.Visible = CType(resources.GetObject("pnlMain.Visible"), Boolean)
        'tabCntMain
        Me.tabCntMain.AccessibleDescription = resources.GetString("tabCntMain.AccessibleDescription")
        Me.tabCntMain.AccessibleName = resources.GetString("tabCntMain.AccessibleName")
        Me.tabCntMain.Alignment = CType(resources.GetObject("tabCntMain.Alignment"), System.Windows.Forms.TabAlignment)
        Me.tabCntMain.Anchor = CType(resources.GetObject("tabCntMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tabCntMain.Appearance = CType(resources.GetObject("tabCntMain.Appearance"), System.Windows.Forms.TabAppearance)
        Me.tabCntMain.BackgroundImage = CType(resources.GetObject("tabCntMain.BackgroundImage"), System.Drawing.Image)
        Me.tabCntMain.Controls.Add(Me.TabPage1)
        Me.tabCntMain.Controls.Add(Me.TabPage7)
        Me.tabCntMain.Controls.Add(Me.TabPage4)
        Me.tabCntMain.Controls.Add(Me.TabPage3)
        Me.tabCntMain.Controls.Add(Me.TabPage5)
        Me.tabCntMain.Controls.Add(Me.TabPage6)
        Me.tabCntMain.Controls.Add(Me.TabPage2)
        Me.tabCntMain.Dock = CType(resources.GetObject("tabCntMain.Dock"), System.Windows.Forms.DockStyle)
        Me.tabCntMain.Enabled = CType(resources.GetObject("tabCntMain.Enabled"), Boolean)
        Me.tabCntMain.Font = CType(resources.GetObject("tabCntMain.Font"), System.Drawing.Font)
        Me.tabCntMain.ImeMode = CType(resources.GetObject("tabCntMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabCntMain.ItemSize = CType(resources.GetObject("tabCntMain.ItemSize"), System.Drawing.Size)
        Me.tabCntMain.Location = CType(resources.GetObject("tabCntMain.Location"), System.Drawing.Point)
        Me.tabCntMain.Name = "tabCntMain"
        Me.tabCntMain.Padding = CType(resources.GetObject("tabCntMain.Padding"), System.Drawing.Point)
        Me.tabCntMain.RightToLeft = CType(resources.GetObject("tabCntMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabCntMain.SelectedIndex = 0
        Me.tabCntMain.ShowToolTips = CType(resources.GetObject("tabCntMain.ShowToolTips"), Boolean)
        Me.tabCntMain.Size = CType(resources.GetObject("tabCntMain.Size"), System.Drawing.Size)
        Me.tabCntMain.TabIndex = CType(resources.GetObject("tabCntMain.TabIndex"), Integer)
        Me.tabCntMain.Text = resources.GetString("tabCntMain.Text")
        Me.tabCntMain.Visible = CType(resources.GetObject("tabCntMain.Visible"), Boolean)
        'TabPage1
        Me.TabPage1.AccessibleDescription = resources.GetString("TabPage1.AccessibleDescription")
        Me.TabPage1.AccessibleName = resources.GetString("TabPage1.AccessibleName")
        Me.TabPage1.Anchor = CType(resources.GetObject("TabPage1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabPage1.AutoScroll = CType(resources.GetObject("TabPage1.AutoScroll"), Boolean)
        Me.TabPage1.AutoScrollMargin = CType(resources.GetObject("TabPage1.AutoScrollMargin"), System.Drawing.Size)
        Me.TabPage1.AutoScrollMinSize = CType(resources.GetObject("TabPage1.AutoScrollMinSize"), System.Drawing.Size)
        Me.TabPage1.BackgroundImage = CType(resources.GetObject("TabPage1.BackgroundImage"), System.Drawing.Image)
        Me.TabPage1.Controls.Add(Me.lblFirstMsg)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Dock = CType(resources.GetObject("TabPage1.Dock"), System.Windows.Forms.DockStyle)
        Me.TabPage1.Enabled = CType(resources.GetObject("TabPage1.Enabled"), Boolean)
        Me.TabPage1.Font = CType(resources.GetObject("TabPage1.Font"), System.Drawing.Font)
        Me.TabPage1.ImageIndex = CType(resources.GetObject("TabPage1.ImageIndex"), Integer)
        Me.TabPage1.ImeMode = CType(resources.GetObject("TabPage1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabPage1.Location = CType(resources.GetObject("TabPage1.Location"), System.Drawing.Point)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.RightToLeft = CType(resources.GetObject("TabPage1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabPage1.Size = CType(resources.GetObject("TabPage1.Size"), System.Drawing.Size)
        Me.TabPage1.TabIndex = CType(resources.GetObject("TabPage1.TabIndex"), Integer)
        Me.TabPage1.Text = resources.GetString("TabPage1.Text")
        Me.TabPage1.ToolTipText = resources.GetString("TabPage1.ToolTipText")
        Me.TabPage1.Visible = CType(resources.GetObject("TabPage1.Visible"), Boolean)
        'lblFirstMsg
        Me.lblFirstMsg.AccessibleDescription = resources.GetString("lblFirstMsg.AccessibleDescription")
        Me.lblFirstMsg.AccessibleName = resources.GetString("lblFirstMsg.AccessibleName")
        Me.lblFirstMsg.Anchor = CType(resources.GetObject("lblFirstMsg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFirstMsg.AutoSize = CType(resources.GetObject("lblFirstMsg.AutoSize"), Boolean)
        Me.lblFirstMsg.Dock = CType(resources.GetObject("lblFirstMsg.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFirstMsg.Enabled = CType(resources.GetObject("lblFirstMsg.Enabled"), Boolean)
        Me.lblFirstMsg.Font = CType(resources.GetObject("lblFirstMsg.Font"), System.Drawing.Font)
        Me.lblFirstMsg.ForeColor = System.Drawing.Color.Blue
        Me.lblFirstMsg.Image = CType(resources.GetObject("lblFirstMsg.Image"), System.Drawing.Image)
        Me.lblFirstMsg.ImageAlign = CType(resources.GetObject("lblFirstMsg.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFirstMsg.ImageIndex = CType(resources.GetObject("lblFirstMsg.ImageIndex"), Integer)
        Me.lblFirstMsg.ImeMode = CType(resources.GetObject("lblFirstMsg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFirstMsg.Location = CType(resources.GetObject("lblFirstMsg.Location"), System.Drawing.Point)
        Me.lblFirstMsg.Name = "lblFirstMsg"
        Me.lblFirstMsg.RightToLeft = CType(resources.GetObject("lblFirstMsg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFirstMsg.Size = CType(resources.GetObject("lblFirstMsg.Size"), System.Drawing.Size)
        Me.lblFirstMsg.TabIndex = CType(resources.GetObject("lblFirstMsg.TabIndex"), Integer)
        Me.lblFirstMsg.Text = resources.GetString("lblFirstMsg.Text")
        Me.lblFirstMsg.TextAlign = CType(resources.GetObject("lblFirstMsg.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFirstMsg.Visible = CType(resources.GetObject("lblFirstMsg.Visible"), Boolean)
        'PictureBox1
        Me.PictureBox1.AccessibleDescription = resources.GetString("PictureBox1.AccessibleDescription")
        Me.PictureBox1.AccessibleName = resources.GetString("PictureBox1.AccessibleName")
        Me.PictureBox1.Anchor = CType(resources.GetObject("PictureBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Dock = CType(resources.GetObject("PictureBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBox1.Enabled = CType(resources.GetObject("PictureBox1.Enabled"), Boolean)
        Me.PictureBox1.Font = CType(resources.GetObject("PictureBox1.Font"), System.Drawing.Font)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = CType(resources.GetObject("PictureBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBox1.Location = CType(resources.GetObject("PictureBox1.Location"), System.Drawing.Point)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.RightToLeft = CType(resources.GetObject("PictureBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBox1.Size = CType(resources.GetObject("PictureBox1.Size"), System.Drawing.Size)
        Me.PictureBox1.SizeMode = CType(resources.GetObject("PictureBox1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox1.TabIndex = CType(resources.GetObject("PictureBox1.TabIndex"), Integer)
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Text = resources.GetString("PictureBox1.Text")
        Me.PictureBox1.Visible = CType(resources.GetObject("PictureBox1.Visible"), Boolean)
        'TabPage4
        Me.TabPage4.AccessibleDescription = resources.GetString("TabPage4.AccessibleDescription")
        Me.TabPage4.AccessibleName = resources.GetString("TabPage4.AccessibleName")
        Me.TabPage4.Anchor = CType(resources.GetObject("TabPage4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabPage4.AutoScroll = CType(resources.GetObject("TabPage4.AutoScroll"), Boolean)
        Me.TabPage4.AutoScrollMargin = CType(resources.GetObject("TabPage4.AutoScrollMargin"), System.Drawing.Size)
        Me.TabPage4.AutoScrollMinSize = CType(resources.GetObject("TabPage4.AutoScrollMinSize"), System.Drawing.Size)
        Me.TabPage4.BackgroundImage = CType(resources.GetObject("TabPage4.BackgroundImage"), System.Drawing.Image)
        Me.TabPage4.Controls.Add(Me.txtMach)
        Me.TabPage4.Controls.Add(Me.lblFix23)
        Me.TabPage4.Controls.Add(Me.cmbTime)
        Me.TabPage4.Controls.Add(Me.lblFix21)
        Me.TabPage4.Controls.Add(Me.cmbFirstPrs)
        Me.TabPage4.Controls.Add(Me.cmbClear)
        Me.TabPage4.Controls.Add(Me.lblFix17)
        Me.TabPage4.Controls.Add(Me.cmbBuzzer)
        Me.TabPage4.Controls.Add(Me.lblFix16)
        Me.TabPage4.Controls.Add(Me.cmbDisp)
        Me.TabPage4.Controls.Add(Me.lblFix15)
        Me.TabPage4.Controls.Add(Me.lblFix12)
        Me.TabPage4.Controls.Add(Me.txtRecorderID)
        Me.TabPage4.Controls.Add(Me.cmbCuffSize)
        Me.TabPage4.Controls.Add(Me.lblFix14)
        Me.TabPage4.Controls.Add(Me.lblFix13)
        Me.TabPage4.Dock = CType(resources.GetObject("TabPage4.Dock"), System.Windows.Forms.DockStyle)
        Me.TabPage4.Enabled = CType(resources.GetObject("TabPage4.Enabled"), Boolean)
        Me.TabPage4.Font = CType(resources.GetObject("TabPage4.Font"), System.Drawing.Font)
        Me.TabPage4.ImageIndex = CType(resources.GetObject("TabPage4.ImageIndex"), Integer)
        Me.TabPage4.ImeMode = CType(resources.GetObject("TabPage4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabPage4.Location = CType(resources.GetObject("TabPage4.Location"), System.Drawing.Point)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.RightToLeft = CType(resources.GetObject("TabPage4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabPage4.Size = CType(resources.GetObject("TabPage4.Size"), System.Drawing.Size)
        Me.TabPage4.TabIndex = CType(resources.GetObject("TabPage4.TabIndex"), Integer)
        Me.TabPage4.Text = resources.GetString("TabPage4.Text")
        Me.TabPage4.ToolTipText = resources.GetString("TabPage4.ToolTipText")
        Me.TabPage4.Visible = CType(resources.GetObject("TabPage4.Visible"), Boolean)
        'txtMach
        Me.txtMach.AccessibleDescription = resources.GetString("txtMach.AccessibleDescription")
        Me.txtMach.AccessibleName = resources.GetString("txtMach.AccessibleName")
        Me.txtMach.Anchor = CType(resources.GetObject("txtMach.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtMach.AutoSize = CType(resources.GetObject("txtMach.AutoSize"), Boolean)
        Me.txtMach.BackgroundImage = CType(resources.GetObject("txtMach.BackgroundImage"), System.Drawing.Image)
        Me.txtMach.Dock = CType(resources.GetObject("txtMach.Dock"), System.Windows.Forms.DockStyle)
        Me.txtMach.Enabled = CType(resources.GetObject("txtMach.Enabled"), Boolean)
        Me.txtMach.Font = CType(resources.GetObject("txtMach.Font"), System.Drawing.Font)
        Me.txtMach.ImeMode = CType(resources.GetObject("txtMach.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtMach.Location = CType(resources.GetObject("txtMach.Location"), System.Drawing.Point)
        Me.txtMach.MaxLength = CType(resources.GetObject("txtMach.MaxLength"), Integer)
        Me.txtMach.Multiline = CType(resources.GetObject("txtMach.Multiline"), Boolean)
        Me.txtMach.Name = "txtMach"
        Me.txtMach.PasswordChar = CType(resources.GetObject("txtMach.PasswordChar"), Char)
        Me.txtMach.RightToLeft = CType(resources.GetObject("txtMach.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtMach.ScrollBars = CType(resources.GetObject("txtMach.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtMach.Size = CType(resources.GetObject("txtMach.Size"), System.Drawing.Size)
        Me.txtMach.TabIndex = CType(resources.GetObject("txtMach.TabIndex"), Integer)
        Me.txtMach.TabStop = False
        Me.txtMach.Text = resources.GetString("txtMach.Text")
        Me.txtMach.TextAlign = CType(resources.GetObject("txtMach.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtMach.Visible = CType(resources.GetObject("txtMach.Visible"), Boolean)
        Me.txtMach.WordWrap = CType(resources.GetObject("txtMach.WordWrap"), Boolean)
        'lblFix23
        Me.lblFix23.AccessibleDescription = resources.GetString("lblFix23.AccessibleDescription")
        Me.lblFix23.AccessibleName = resources.GetString("lblFix23.AccessibleName")
        Me.lblFix23.Anchor = CType(resources.GetObject("lblFix23.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix23.AutoSize = CType(resources.GetObject("lblFix23.AutoSize"), Boolean)
        Me.lblFix23.Dock = CType(resources.GetObject("lblFix23.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix23.Enabled = CType(resources.GetObject("lblFix23.Enabled"), Boolean)
        Me.lblFix23.Font = CType(resources.GetObject("lblFix23.Font"), System.Drawing.Font)
        Me.lblFix23.Image = CType(resources.GetObject("lblFix23.Image"), System.Drawing.Image)
        Me.lblFix23.ImageAlign = CType(resources.GetObject("lblFix23.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix23.ImageIndex = CType(resources.GetObject("lblFix23.ImageIndex"), Integer)
        Me.lblFix23.ImeMode = CType(resources.GetObject("lblFix23.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix23.Location = CType(resources.GetObject("lblFix23.Location"), System.Drawing.Point)
        Me.lblFix23.Name = "lblFix23"
        Me.lblFix23.RightToLeft = CType(resources.GetObject("lblFix23.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix23.Size = CType(resources.GetObject("lblFix23.Size"), System.Drawing.Size)
        Me.lblFix23.TabIndex = CType(resources.GetObject("lblFix23.TabIndex"), Integer)
        Me.lblFix23.Text = resources.GetString("lblFix23.Text")
        Me.lblFix23.TextAlign = CType(resources.GetObject("lblFix23.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix23.Visible = CType(resources.GetObject("lblFix23.Visible"), Boolean)
        'cmbTime
        Me.cmbTime.AccessibleDescription = resources.GetString("cmbTime.AccessibleDescription")
        Me.cmbTime.AccessibleName = resources.GetString("cmbTime.AccessibleName")
        Me.cmbTime.Anchor = CType(resources.GetObject("cmbTime.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbTime.BackgroundImage = CType(resources.GetObject("cmbTime.BackgroundImage"), System.Drawing.Image)
        Me.cmbTime.Dock = CType(resources.GetObject("cmbTime.Dock"), System.Windows.Forms.DockStyle)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

#End Region

End Class
