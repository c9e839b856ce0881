Option Strict Off
Option Explicit On

Imports ControlDB.DBInterface
Imports CustomForm
Imports System.Xml.Serialization


Imports System
Imports System.Threading
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Windows.Forms


Imports System.Text
Imports FarPoint.Win.Spread.CellType

Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms

Partial Public Class frmDspPatient
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDspPatient))
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.trvGroup = New System.Windows.Forms.TreeView
        Me.tlbTree = New System.Windows.Forms.ToolBar
        Me.tlbBtnTree0 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnTree1 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnTree2 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnTree3 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnTree4 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnTree5 = New System.Windows.Forms.ToolBarButton
        Me.imgLstTlbTree = New System.Windows.Forms.ImageList(Me.components)
        Me.cntMnuTree = New System.Windows.Forms.ContextMenu
        Me.scmGroupAdd = New System.Windows.Forms.MenuItem
        Me.scmGroupDel = New System.Windows.Forms.MenuItem
        Me.scmGroupRen = New System.Windows.Forms.MenuItem
        Me.imgLstTree = New System.Windows.Forms.ImageList(Me.components)
        Me.sptLeft = New System.Windows.Forms.Splitter
        Me.pnlMainUp = New System.Windows.Forms.Panel
        Me.pnlUpRight = New System.Windows.Forms.Panel
        Me.cmbSex = New System.Windows.Forms.ComboBox
        Me.lblMeasID = New System.Windows.Forms.Label
        Me.lblFolder = New System.Windows.Forms.Label
        Me.dtpBirth = New System.Windows.Forms.DateTimePicker
        Me.lblFix04 = New System.Windows.Forms.Label
        Me.lblFix05 = New System.Windows.Forms.Label
        Me.lblFix03 = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblPatientID = New System.Windows.Forms.Label
        Me.lblFix02 = New System.Windows.Forms.Label
        Me.lblFix00 = New System.Windows.Forms.Label
        Me.lblFix01 = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.txtKarte = New System.Windows.Forms.TextBox
        Me.tabPatient = New System.Windows.Forms.TabControl
        Me.tabPagePatient1 = New System.Windows.Forms.TabPage
        Me.lblFix201 = New System.Windows.Forms.Label
        Me.cmbID = New System.Windows.Forms.ComboBox
        Me.cmbMeasMode = New System.Windows.Forms.ComboBox
        Me.lblFix205 = New System.Windows.Forms.Label
        Me.lblFix207 = New System.Windows.Forms.Label
        Me.lblFix206 = New System.Windows.Forms.Label
        Me.lblFix202 = New System.Windows.Forms.Label
        Me.lblFix203 = New System.Windows.Forms.Label
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.txtWeight = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.txtInsurance = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblFix204 = New System.Windows.Forms.Label
        Me.tabPagePatient2 = New System.Windows.Forms.TabPage
        Me.txtMedicine = New System.Windows.Forms.TextBox
        Me.lblFix301 = New System.Windows.Forms.Label
        Me.lblFix302 = New System.Windows.Forms.Label
        Me.txtDoctor = New System.Windows.Forms.TextBox
        Me.lblFix304 = New System.Windows.Forms.Label
        Me.txtComment2 = New System.Windows.Forms.TextBox
        Me.lblFix303 = New System.Windows.Forms.Label
        Me.txtComment1 = New System.Windows.Forms.TextBox
        Me.tabPageMeas = New System.Windows.Forms.TabPage
        Me.cmbSpMM = New System.Windows.Forms.ComboBox
        Me.cmbWpMM = New System.Windows.Forms.ComboBox
        Me.cmbSpHH = New System.Windows.Forms.ComboBox
        Me.cmbWpHH = New System.Windows.Forms.ComboBox
        Me.cmbMeasMach = New System.Windows.Forms.ComboBox
        Me.cmbCuf = New System.Windows.Forms.ComboBox
        Me.cmbFirstPrs = New System.Windows.Forms.ComboBox
        Me.lblFix104 = New System.Windows.Forms.Label
        Me.lblFix102 = New System.Windows.Forms.Label
        Me.cmbBuzzer = New System.Windows.Forms.ComboBox
        Me.lblFix110 = New System.Windows.Forms.Label
        Me.cmbDisp = New System.Windows.Forms.ComboBox
        Me.lblFix109 = New System.Windows.Forms.Label
        Me.lblFix106 = New System.Windows.Forms.Label
        Me.txtRecorderID = New System.Windows.Forms.TextBox
        Me.lblFix105 = New System.Windows.Forms.Label
        Me.lblFix108 = New System.Windows.Forms.Label
        Me.lblFix107 = New System.Windows.Forms.Label
        Me.lblFix103 = New System.Windows.Forms.Label
        Me.lblFix101 = New System.Windows.Forms.Label
        Me.tlbPatient = New System.Windows.Forms.ToolBar
        Me.imgLstPerson = New System.Windows.Forms.ImageList(Me.components)
        Me.sptUpCenter = New System.Windows.Forms.Splitter
        Me.pnlUpLeft = New System.Windows.Forms.Panel
        Me.pnlSprds = New System.Windows.Forms.Panel
        Me.vasPatient = New FarPoint.Win.Spread.FpSpread
        Me.vasPatient_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.vasHistory = New FarPoint.Win.Spread.FpSpread
        Me.vasHistory_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.pnlBtns = New System.Windows.Forms.Panel
        Me.tlbPerson = New System.Windows.Forms.ToolBar
        Me.tlbBtnPerson0 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnPerson1 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnPerson2 = New System.Windows.Forms.ToolBarButton
        Me.tlbGraph = New System.Windows.Forms.ToolBar
        Me.tlbBtnGraph0 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph1 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph2 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph3 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph4 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph5 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph6 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph7 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph8 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph9 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph10 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph11 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph12 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph13 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph14 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph15 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph16 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGraph17 = New System.Windows.Forms.ToolBarButton
        Me.imgLstGraph = New System.Windows.Forms.ImageList(Me.components)
        Me.sptCenter = New System.Windows.Forms.Splitter
        Me.tlbMeasData = New System.Windows.Forms.ToolBar
        Me.tlbBtnGsel0 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGsel1 = New System.Windows.Forms.ToolBarButton
        Me.tlbBtnGsel2 = New System.Windows.Forms.ToolBarButton
        Me.imgLstChg = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.pnlMainDown = New System.Windows.Forms.Panel
        Me.vasMeas = New FarPoint.Win.Spread.FpSpread
        Me.vasMeas_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.picPreview = New System.Windows.Forms.PictureBox
        Me.tmrKick = New System.Windows.Forms.Timer(Me.components)
        Me.pnlMain.SuspendLayout()
        Me.pnlMainUp.SuspendLayout()
        Me.pnlUpRight.SuspendLayout()
        Me.tabPatient.SuspendLayout()
        Me.tabPagePatient1.SuspendLayout()
        Me.tabPagePatient2.SuspendLayout()
        Me.tabPageMeas.SuspendLayout()
        Me.pnlUpLeft.SuspendLayout()
        Me.pnlSprds.SuspendLayout()
        CType(Me.vasPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vasPatient_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vasHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vasHistory_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBtns.SuspendLayout()
        Me.pnlMainDown.SuspendLayout()
        CType(Me.vasMeas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vasMeas_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.AccessibleDescription = resources.GetString("pnlMain.AccessibleDescription")
        Me.pnlMain.AccessibleName = resources.GetString("pnlMain.AccessibleName")
        Me.pnlMain.Anchor = CType(resources.GetObject("pnlMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.AutoScroll = CType(resources.GetObject("pnlMain.AutoScroll"), Boolean)
        Me.pnlMain.AutoScrollMargin = CType(resources.GetObject("pnlMain.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlMain.AutoScrollMinSize = CType(resources.GetObject("pnlMain.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlMain.BackgroundImage = CType(resources.GetObject("pnlMain.BackgroundImage"), System.Drawing.Image)
        Me.pnlMain.Controls.Add(Me.trvGroup)
        Me.pnlMain.Controls.Add(Me.tlbTree)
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
        'tlbTree
        '
        Me.tlbTree.AccessibleDescription = resources.GetString("tlbTree.AccessibleDescription")
        Me.tlbTree.AccessibleName = resources.GetString("tlbTree.AccessibleName")
        Me.tlbTree.Anchor = CType(resources.GetObject("tlbTree.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tlbTree.Appearance = CType(resources.GetObject("tlbTree.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.tlbTree.AutoSize = CType(resources.GetObject("tlbTree.AutoSize"), Boolean)
        Me.tlbTree.BackgroundImage = CType(resources.GetObject("tlbTree.BackgroundImage"), System.Drawing.Image)
        Me.tlbTree.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlbTree.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlbBtnTree0, Me.tlbBtnTree1, Me.tlbBtnTree2, Me.tlbBtnTree3, Me.tlbBtnTree4, Me.tlbBtnTree5})
        Me.tlbTree.ButtonSize = CType(resources.GetObject("tlbTree.ButtonSize"), System.Drawing.Size)
        Me.tlbTree.Dock = CType(resources.GetObject("tlbTree.Dock"), System.Windows.Forms.DockStyle)
        Me.tlbTree.DropDownArrows = CType(resources.GetObject("tlbTree.DropDownArrows"), Boolean)
        Me.tlbTree.Enabled = CType(resources.GetObject("tlbTree.Enabled"), Boolean)
        Me.tlbTree.Font = CType(resources.GetObject("tlbTree.Font"), System.Drawing.Font)
        Me.tlbTree.ImageList = Me.imgLstTlbTree
        Me.tlbTree.ImeMode = CType(resources.GetObject("tlbTree.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tlbTree.Location = CType(resources.GetObject("tlbTree.Location"), System.Drawing.Point)
        Me.tlbTree.Name = "tlbTree"
        Me.tlbTree.RightToLeft = CType(resources.GetObject("tlbTree.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tlbTree.ShowToolTips = CType(resources.GetObject("tlbTree.ShowToolTips"), Boolean)
        Me.tlbTree.Size = CType(resources.GetObject("tlbTree.Size"), System.Drawing.Size)
        Me.tlbTree.TabIndex = CType(resources.GetObject("tlbTree.TabIndex"), Integer)
        Me.tlbTree.TextAlign = CType(resources.GetObject("tlbTree.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.tlbTree.Visible = CType(resources.GetObject("tlbTree.Visible"), Boolean)
        Me.tlbTree.Wrappable = CType(resources.GetObject("tlbTree.Wrappable"), Boolean)
        '
        'tlbBtnTree0
        '
        Me.tlbBtnTree0.Enabled = CType(resources.GetObject("tlbBtnTree0.Enabled"), Boolean)
        Me.tlbBtnTree0.ImageIndex = CType(resources.GetObject("tlbBtnTree0.ImageIndex"), Integer)
        Me.tlbBtnTree0.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnTree0.Text = resources.GetString("tlbBtnTree0.Text")
        Me.tlbBtnTree0.ToolTipText = resources.GetString("tlbBtnTree0.ToolTipText")
        Me.tlbBtnTree0.Visible = CType(resources.GetObject("tlbBtnTree0.Visible"), Boolean)
        '
        'tlbBtnTree1
        '
        Me.tlbBtnTree1.Enabled = CType(resources.GetObject("tlbBtnTree1.Enabled"), Boolean)
        Me.tlbBtnTree1.ImageIndex = CType(resources.GetObject("tlbBtnTree1.ImageIndex"), Integer)
        Me.tlbBtnTree1.Text = resources.GetString("tlbBtnTree1.Text")
        Me.tlbBtnTree1.ToolTipText = resources.GetString("tlbBtnTree1.ToolTipText")
        Me.tlbBtnTree1.Visible = CType(resources.GetObject("tlbBtnTree1.Visible"), Boolean)
        '
        'tlbBtnTree2
        '
        Me.tlbBtnTree2.Enabled = CType(resources.GetObject("tlbBtnTree2.Enabled"), Boolean)
        Me.tlbBtnTree2.ImageIndex = CType(resources.GetObject("tlbBtnTree2.ImageIndex"), Integer)
        Me.tlbBtnTree2.Text = resources.GetString("tlbBtnTree2.Text")
        Me.tlbBtnTree2.ToolTipText = resources.GetString("tlbBtnTree2.ToolTipText")
        Me.tlbBtnTree2.Visible = CType(resources.GetObject("tlbBtnTree2.Visible"), Boolean)
        '
        'tlbBtnTree3
        '
        Me.tlbBtnTree3.Enabled = CType(resources.GetObject("tlbBtnTree3.Enabled"), Boolean)
        Me.tlbBtnTree3.ImageIndex = CType(resources.GetObject("tlbBtnTree3.ImageIndex"), Integer)
        Me.tlbBtnTree3.Text = resources.GetString("tlbBtnTree3.Text")
        Me.tlbBtnTree3.ToolTipText = resources.GetString("tlbBtnTree3.ToolTipText")
        Me.tlbBtnTree3.Visible = CType(resources.GetObject("tlbBtnTree3.Visible"), Boolean)
        '
        'tlbBtnTree4
        '
        Me.tlbBtnTree4.Enabled = CType(resources.GetObject("tlbBtnTree4.Enabled"), Boolean)
        Me.tlbBtnTree4.ImageIndex = CType(resources.GetObject("tlbBtnTree4.ImageIndex"), Integer)
        Me.tlbBtnTree4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbBtnTree4.Text = resources.GetString("tlbBtnTree4.Text")
        Me.tlbBtnTree4.ToolTipText = resources.GetString("tlbBtnTree4.ToolTipText")
        Me.tlbBtnTree4.Visible = CType(resources.GetObject("tlbBtnTree4.Visible"), Boolean)
        '
        'tlbBtnTree5
        '
        Me.tlbBtnTree5.Enabled = CType(resources.GetObject("tlbBtnTree5.Enabled"), Boolean)
        Me.tlbBtnTree5.ImageIndex = CType(resources.GetObject("tlbBtnTree5.ImageIndex"), Integer)
        Me.tlbBtnTree5.Text = resources.GetString("tlbBtnTree5.Text")
        Me.tlbBtnTree5.ToolTipText = resources.GetString("tlbBtnTree5.ToolTipText")
        Me.tlbBtnTree5.Visible = CType(resources.GetObject("tlbBtnTree5.Visible"), Boolean)
        '
        'imgLstTlbTree
        '
        Me.imgLstTlbTree.ImageSize = CType(resources.GetObject("imgLstTlbTree.ImageSize"), System.Drawing.Size)
        Me.imgLstTlbTree.ImageStream = CType(resources.GetObject("imgLstTlbTree.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstTlbTree.TransparentColor = System.Drawing.Color.Transparent
        '
        'cntMnuTree
        '
        Me.cntMnuTree.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.scmGroupAdd, Me.scmGroupDel, Me.scmGroupRen})
        Me.cntMnuTree.RightToLeft = CType(resources.GetObject("cntMnuTree.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'scmGroupAdd
        '
        Me.scmGroupAdd.Enabled = CType(resources.GetObject("scmGroupAdd.Enabled"), Boolean)
        Me.scmGroupAdd.Index = 0
        Me.scmGroupAdd.Shortcut = CType(resources.GetObject("scmGroupAdd.Shortcut"), System.Windows.Forms.Shortcut)
        Me.scmGroupAdd.ShowShortcut = CType(resources.GetObject("scmGroupAdd.ShowShortcut"), Boolean)
        Me.scmGroupAdd.Text = resources.GetString("scmGroupAdd.Text")
        Me.scmGroupAdd.Visible = CType(resources.GetObject("scmGroupAdd.Visible"), Boolean)
        '
        'scmGroupDel
        '
        Me.scmGroupDel.Enabled = CType(resources.GetObject("scmGroupDel.Enabled"), Boolean)
        Me.scmGroupDel.Index = 1
        Me.scmGroupDel.Shortcut = CType(resources.GetObject("scmGroupDel.Shortcut"), System.Windows.Forms.Shortcut)
        Me.scmGroupDel.ShowShortcut = CType(resources.GetObject("scmGroupDel.ShowShortcut"), Boolean)
        Me.scmGroupDel.Text = resources.GetString("scmGroupDel.Text")
        Me.scmGroupDel.Visible = CType(resources.GetObject("scmGroupDel.Visible"), Boolean)
        '
        'scmGroupRen
        '
        Me.scmGroupRen.Enabled = CType(resources.GetObject("scmGroupRen.Enabled"), Boolean)
        Me.scmGroupRen.Index = 2
        Me.scmGroupRen.Shortcut = CType(resources.GetObject("scmGroupRen.Shortcut"), System.Windows.Forms.Shortcut)
        Me.scmGroupRen.ShowShortcut = CType(resources.GetObject("scmGroupRen.ShowShortcut"), Boolean)
        Me.scmGroupRen.Text = resources.GetString("scmGroupRen.Text")
        Me.scmGroupRen.Visible = CType(resources.GetObject("scmGroupRen.Visible"), Boolean)
        '
        'imgLstTree
        '
        Me.imgLstTree.ImageSize = CType(resources.GetObject("imgLstTree.ImageSize"), System.Drawing.Size)
        Me.imgLstTree.ImageStream = CType(resources.GetObject("imgLstTree.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstTree.TransparentColor = System.Drawing.Color.Transparent
        '
        'sptLeft
        '
        Me.sptLeft.AccessibleDescription = resources.GetString("sptLeft.AccessibleDescription")
        Me.sptLeft.AccessibleName = resources.GetString("sptLeft.AccessibleName")
        Me.sptLeft.Anchor = CType(resources.GetObject("sptLeft.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.sptLeft.BackColor = System.Drawing.SystemColors.ControlDark
        Me.sptLeft.BackgroundImage = CType(resources.GetObject("sptLeft.BackgroundImage"), System.Drawing.Image)
        Me.sptLeft.Dock = CType(resources.GetObject("sptLeft.Dock"), System.Windows.Forms.DockStyle)
        Me.sptLeft.Enabled = CType(resources.GetObject("sptLeft.Enabled"), Boolean)
        Me.sptLeft.Font = CType(resources.GetObject("sptLeft.Font"), System.Drawing.Font)
        Me.sptLeft.ImeMode = CType(resources.GetObject("sptLeft.ImeMode"), System.Windows.Forms.ImeMode)
        Me.sptLeft.Location = CType(resources.GetObject("sptLeft.Location"), System.Drawing.Point)
        Me.sptLeft.MinExtra = CType(resources.GetObject("sptLeft.MinExtra"), Integer)
        Me.sptLeft.MinSize = CType(resources.GetObject("sptLeft.MinSize"), Integer)
        Me.sptLeft.Name = "sptLeft"
        Me.sptLeft.RightToLeft = CType(resources.GetObject("sptLeft.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.sptLeft.Size = CType(resources.GetObject("sptLeft.Size"), System.Drawing.Size)
        Me.sptLeft.TabIndex = CType(resources.GetObject("sptLeft.TabIndex"), Integer)
        Me.sptLeft.TabStop = False
        Me.sptLeft.Visible = CType(resources.GetObject("sptLeft.Visible"), Boolean)
        '
        'pnlMainUp
        '
        Me.pnlMainUp.AccessibleDescription = resources.GetString("pnlMainUp.AccessibleDescription")
        Me.pnlMainUp.AccessibleName = resources.GetString("pnlMainUp.AccessibleName")
        Me.pnlMainUp.Anchor = CType(resources.GetObject("pnlMainUp.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pnlMainUp.AutoScroll = CType(resources.GetObject("pnlMainUp.AutoScroll"), Boolean)
        Me.pnlMainUp.AutoScrollMargin = CType(resources.GetObject("pnlMainUp.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlMainUp.AutoScrollMinSize = CType(resources.GetObject("pnlMainUp.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlMainUp.BackgroundImage = CType(resources.GetObject("pnlMainUp.BackgroundImage"), System.Drawing.Image)
        Me.pnlMainUp.Controls.Add(Me.pnlUpRight)
        Me.pnlMainUp.Controls.Add(Me.tlbPatient)
        Me.pnlMainUp.Controls.Add(Me.sptUpCenter)
        Me.pnlMainUp.Controls.Add(Me.pnlUpLeft)
        Me.pnlMainUp.Dock = CType(resources.GetObject("pnlMainUp.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlMainUp.Enabled = CType(resources.GetObject("pnlMainUp.Enabled"), Boolean)
        Me.pnlMainUp.Font = CType(resources.GetObject("pnlMainUp.Font"), System.Drawing.Font)
        Me.pnlMainUp.ImeMode = CType(resources.GetObject("pnlMainUp.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlMainUp.Location = CType(resources.GetObject("pnlMainUp.Location"), System.Drawing.Point)
        Me.pnlMainUp.Name = "pnlMainUp"
        Me.pnlMainUp.RightToLeft = CType(resources.GetObject("pnlMainUp.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlMainUp.Size = CType(resources.GetObject("pnlMainUp.Size"), System.Drawing.Size)
        Me.pnlMainUp.TabIndex = CType(resources.GetObject("pnlMainUp.TabIndex"), Integer)
        Me.pnlMainUp.Text = resources.GetString("pnlMainUp.Text")
        Me.pnlMainUp.Visible = CType(resources.GetObject("pnlMainUp.Visible"), Boolean)
        '
        'pnlUpRight
        '
        Me.pnlUpRight.AccessibleDescription = resources.GetString("pnlUpRight.AccessibleDescription")
        Me.pnlUpRight.AccessibleName = resources.GetString("pnlUpRight.AccessibleName")
        Me.pnlUpRight.Anchor = CType(resources.GetObject("pnlUpRight.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pnlUpRight.AutoScroll = CType(resources.GetObject("pnlUpRight.AutoScroll"), Boolean)
        Me.pnlUpRight.AutoScrollMargin = CType(resources.GetObject("pnlUpRight.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlUpRight.AutoScrollMinSize = CType(resources.GetObject("pnlUpRight.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlUpRight.BackgroundImage = CType(resources.GetObject("pnlUpRight.BackgroundImage"), System.Drawing.Image)
        Me.pnlUpRight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlUpRight.Controls.Add(Me.cmbSex)
        Me.pnlUpRight.Controls.Add(Me.lblMeasID)
        Me.pnlUpRight.Controls.Add(Me.lblFolder)
        Me.pnlUpRight.Controls.Add(Me.dtpBirth)
        Me.pnlUpRight.Controls.Add(Me.lblFix04)
        Me.pnlUpRight.Controls.Add(Me.lblFix05)
        Me.pnlUpRight.Controls.Add(Me.lblFix03)
        Me.pnlUpRight.Controls.Add(Me.txtLastName)
        Me.pnlUpRight.Controls.Add(Me.lblPatientID)
        Me.pnlUpRight.Controls.Add(Me.lblFix02)
        Me.pnlUpRight.Controls.Add(Me.lblFix00)
        Me.pnlUpRight.Controls.Add(Me.lblFix01)
        Me.pnlUpRight.Controls.Add(Me.txtFirstName)
        Me.pnlUpRight.Controls.Add(Me.txtKarte)
        Me.pnlUpRight.Controls.Add(Me.tabPatient)
        Me.pnlUpRight.Dock = CType(resources.GetObject("pnlUpRight.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlUpRight.Enabled = CType(resources.GetObject("pnlUpRight.Enabled"), Boolean)
        Me.pnlUpRight.Font = CType(resources.GetObject("pnlUpRight.Font"), System.Drawing.Font)
        Me.pnlUpRight.ImeMode = CType(resources.GetObject("pnlUpRight.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlUpRight.Location = CType(resources.GetObject("pnlUpRight.Location"), System.Drawing.Point)
        Me.pnlUpRight.Name = "pnlUpRight"
        Me.pnlUpRight.RightToLeft = CType(resources.GetObject("pnlUpRight.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlUpRight.Size = CType(resources.GetObject("pnlUpRight.Size"), System.Drawing.Size)
        Me.pnlUpRight.TabIndex = CType(resources.GetObject("pnlUpRight.TabIndex"), Integer)
        Me.pnlUpRight.Text = resources.GetString("pnlUpRight.Text")
        Me.pnlUpRight.Visible = CType(resources.GetObject("pnlUpRight.Visible"), Boolean)
        '
        'cmbSex
        '
        Me.cmbSex.AccessibleDescription = resources.GetString("cmbSex.AccessibleDescription")
        Me.cmbSex.AccessibleName = resources.GetString("cmbSex.AccessibleName")
        Me.cmbSex.Anchor = CType(resources.GetObject("cmbSex.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbSex.BackgroundImage = CType(resources.GetObject("cmbSex.BackgroundImage"), System.Drawing.Image)
        Me.cmbSex.Dock = CType(resources.GetObject("cmbSex.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSex.Enabled = CType(resources.GetObject("cmbSex.Enabled"), Boolean)
        Me.cmbSex.Font = CType(resources.GetObject("cmbSex.Font"), System.Drawing.Font)
        Me.cmbSex.ImeMode = CType(resources.GetObject("cmbSex.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbSex.IntegralHeight = CType(resources.GetObject("cmbSex.IntegralHeight"), Boolean)
        Me.cmbSex.ItemHeight = CType(resources.GetObject("cmbSex.ItemHeight"), Integer)
        Me.cmbSex.Items.AddRange(New Object() {resources.GetString("cmbSex.Items"), resources.GetString("cmbSex.Items1"), resources.GetString("cmbSex.Items2")})
        Me.cmbSex.Location = CType(resources.GetObject("cmbSex.Location"), System.Drawing.Point)
        Me.cmbSex.MaxDropDownItems = CType(resources.GetObject("cmbSex.MaxDropDownItems"), Integer)
        Me.cmbSex.MaxLength = CType(resources.GetObject("cmbSex.MaxLength"), Integer)
        Me.cmbSex.Name = "cmbSex"
        Me.cmbSex.RightToLeft = CType(resources.GetObject("cmbSex.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbSex.Size = CType(resources.GetObject("cmbSex.Size"), System.Drawing.Size)
        Me.cmbSex.TabIndex = CType(resources.GetObject("cmbSex.TabIndex"), Integer)
        Me.cmbSex.Text = resources.GetString("cmbSex.Text")
        Me.cmbSex.Visible = CType(resources.GetObject("cmbSex.Visible"), Boolean)
        '
        'lblMeasID
        '
        Me.lblMeasID.AccessibleDescription = resources.GetString("lblMeasID.AccessibleDescription")
        Me.lblMeasID.AccessibleName = resources.GetString("lblMeasID.AccessibleName")
        Me.lblMeasID.Anchor = CType(resources.GetObject("lblMeasID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblMeasID.AutoSize = CType(resources.GetObject("lblMeasID.AutoSize"), Boolean)
        Me.lblMeasID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeasID.Dock = CType(resources.GetObject("lblMeasID.Dock"), System.Windows.Forms.DockStyle)
        Me.lblMeasID.Enabled = CType(resources.GetObject("lblMeasID.Enabled"), Boolean)
        Me.lblMeasID.Font = CType(resources.GetObject("lblMeasID.Font"), System.Drawing.Font)
        Me.lblMeasID.Image = CType(resources.GetObject("lblMeasID.Image"), System.Drawing.Image)
        Me.lblMeasID.ImageAlign = CType(resources.GetObject("lblMeasID.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblMeasID.ImageIndex = CType(resources.GetObject("lblMeasID.ImageIndex"), Integer)
        Me.lblMeasID.ImeMode = CType(resources.GetObject("lblMeasID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblMeasID.Location = CType(resources.GetObject("lblMeasID.Location"), System.Drawing.Point)
        Me.lblMeasID.Name = "lblMeasID"
        Me.lblMeasID.RightToLeft = CType(resources.GetObject("lblMeasID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblMeasID.Size = CType(resources.GetObject("lblMeasID.Size"), System.Drawing.Size)
        Me.lblMeasID.TabIndex = CType(resources.GetObject("lblMeasID.TabIndex"), Integer)
        Me.lblMeasID.Text = resources.GetString("lblMeasID.Text")
        Me.lblMeasID.TextAlign = CType(resources.GetObject("lblMeasID.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblMeasID.Visible = CType(resources.GetObject("lblMeasID.Visible"), Boolean)
        '
        'lblFolder
        '
        Me.lblFolder.AccessibleDescription = resources.GetString("lblFolder.AccessibleDescription")
        Me.lblFolder.AccessibleName = resources.GetString("lblFolder.AccessibleName")
        Me.lblFolder.Anchor = CType(resources.GetObject("lblFolder.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFolder.AutoSize = CType(resources.GetObject("lblFolder.AutoSize"), Boolean)
        Me.lblFolder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFolder.Dock = CType(resources.GetObject("lblFolder.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFolder.Enabled = CType(resources.GetObject("lblFolder.Enabled"), Boolean)
        Me.lblFolder.Font = CType(resources.GetObject("lblFolder.Font"), System.Drawing.Font)
        Me.lblFolder.Image = CType(resources.GetObject("lblFolder.Image"), System.Drawing.Image)
        Me.lblFolder.ImageAlign = CType(resources.GetObject("lblFolder.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFolder.ImageIndex = CType(resources.GetObject("lblFolder.ImageIndex"), Integer)
        Me.lblFolder.ImeMode = CType(resources.GetObject("lblFolder.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFolder.Location = CType(resources.GetObject("lblFolder.Location"), System.Drawing.Point)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.RightToLeft = CType(resources.GetObject("lblFolder.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFolder.Size = CType(resources.GetObject("lblFolder.Size"), System.Drawing.Size)
        Me.lblFolder.TabIndex = CType(resources.GetObject("lblFolder.TabIndex"), Integer)
        Me.lblFolder.Text = resources.GetString("lblFolder.Text")
        Me.lblFolder.TextAlign = CType(resources.GetObject("lblFolder.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFolder.Visible = CType(resources.GetObject("lblFolder.Visible"), Boolean)
        '
        'dtpBirth
        '
        Me.dtpBirth.AccessibleDescription = resources.GetString("dtpBirth.AccessibleDescription")
        Me.dtpBirth.AccessibleName = resources.GetString("dtpBirth.AccessibleName")
        Me.dtpBirth.Anchor = CType(resources.GetObject("dtpBirth.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpBirth.BackgroundImage = CType(resources.GetObject("dtpBirth.BackgroundImage"), System.Drawing.Image)
        Me.dtpBirth.CalendarFont = CType(resources.GetObject("dtpBirth.CalendarFont"), System.Drawing.Font)
        Me.dtpBirth.CustomFormat = ""
        Me.dtpBirth.Dock = CType(resources.GetObject("dtpBirth.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpBirth.DropDownAlign = CType(resources.GetObject("dtpBirth.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpBirth.Enabled = CType(resources.GetObject("dtpBirth.Enabled"), Boolean)
        Me.dtpBirth.Font = CType(resources.GetObject("dtpBirth.Font"), System.Drawing.Font)
        Me.dtpBirth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBirth.ImeMode = CType(resources.GetObject("dtpBirth.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpBirth.Location = CType(resources.GetObject("dtpBirth.Location"), System.Drawing.Point)
        Me.dtpBirth.Name = "dtpBirth"
        Me.dtpBirth.RightToLeft = CType(resources.GetObject("dtpBirth.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpBirth.Size = CType(resources.GetObject("dtpBirth.Size"), System.Drawing.Size)
        Me.dtpBirth.TabIndex = CType(resources.GetObject("dtpBirth.TabIndex"), Integer)
        Me.dtpBirth.Visible = CType(resources.GetObject("dtpBirth.Visible"), Boolean)
        '
        'lblFix04
        '
        Me.lblFix04.AccessibleDescription = resources.GetString("lblFix04.AccessibleDescription")
        Me.lblFix04.AccessibleName = resources.GetString("lblFix04.AccessibleName")
        Me.lblFix04.Anchor = CType(resources.GetObject("lblFix04.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix04.AutoSize = CType(resources.GetObject("lblFix04.AutoSize"), Boolean)
        Me.lblFix04.Dock = CType(resources.GetObject("lblFix04.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix04.Enabled = CType(resources.GetObject("lblFix04.Enabled"), Boolean)
        Me.lblFix04.Font = CType(resources.GetObject("lblFix04.Font"), System.Drawing.Font)
        Me.lblFix04.Image = CType(resources.GetObject("lblFix04.Image"), System.Drawing.Image)
        Me.lblFix04.ImageAlign = CType(resources.GetObject("lblFix04.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix04.ImageIndex = CType(resources.GetObject("lblFix04.ImageIndex"), Integer)
        Me.lblFix04.ImeMode = CType(resources.GetObject("lblFix04.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix04.Location = CType(resources.GetObject("lblFix04.Location"), System.Drawing.Point)
        Me.lblFix04.Name = "lblFix04"
        Me.lblFix04.RightToLeft = CType(resources.GetObject("lblFix04.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix04.Size = CType(resources.GetObject("lblFix04.Size"), System.Drawing.Size)
        Me.lblFix04.TabIndex = CType(resources.GetObject("lblFix04.TabIndex"), Integer)
        Me.lblFix04.Text = resources.GetString("lblFix04.Text")
        Me.lblFix04.TextAlign = CType(resources.GetObject("lblFix04.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix04.Visible = CType(resources.GetObject("lblFix04.Visible"), Boolean)
        '
        'lblFix05
        '
        Me.lblFix05.AccessibleDescription = resources.GetString("lblFix05.AccessibleDescription")
        Me.lblFix05.AccessibleName = resources.GetString("lblFix05.AccessibleName")
        Me.lblFix05.Anchor = CType(resources.GetObject("lblFix05.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix05.AutoSize = CType(resources.GetObject("lblFix05.AutoSize"), Boolean)
        Me.lblFix05.Dock = CType(resources.GetObject("lblFix05.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix05.Enabled = CType(resources.GetObject("lblFix05.Enabled"), Boolean)
        Me.lblFix05.Font = CType(resources.GetObject("lblFix05.Font"), System.Drawing.Font)
        Me.lblFix05.Image = CType(resources.GetObject("lblFix05.Image"), System.Drawing.Image)
        Me.lblFix05.ImageAlign = CType(resources.GetObject("lblFix05.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix05.ImageIndex = CType(resources.GetObject("lblFix05.ImageIndex"), Integer)
        Me.lblFix05.ImeMode = CType(resources.GetObject("lblFix05.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix05.Location = CType(resources.GetObject("lblFix05.Location"), System.Drawing.Point)
        Me.lblFix05.Name = "lblFix05"
        Me.lblFix05.RightToLeft = CType(resources.GetObject("lblFix05.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix05.Size = CType(resources.GetObject("lblFix05.Size"), System.Drawing.Size)
        Me.lblFix05.TabIndex = CType(resources.GetObject("lblFix05.TabIndex"), Integer)
        Me.lblFix05.Text = resources.GetString("lblFix05.Text")
        Me.lblFix05.TextAlign = CType(resources.GetObject("lblFix05.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix05.Visible = CType(resources.GetObject("lblFix05.Visible"), Boolean)
        '
        'lblFix03
        '
        Me.lblFix03.AccessibleDescription = resources.GetString("lblFix03.AccessibleDescription")
        Me.lblFix03.AccessibleName = resources.GetString("lblFix03.AccessibleName")
        Me.lblFix03.Anchor = CType(resources.GetObject("lblFix03.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFix03.AutoSize = CType(resources.GetObject("lblFix03.AutoSize"), Boolean)
        Me.lblFix03.Dock = CType(resources.GetObject("lblFix03.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFix03.Enabled = CType(resources.GetObject("lblFix03.Enabled"), Boolean)
        Me.lblFix03.Font = CType(resources.GetObject("lblFix03.Font"), System.Drawing.Font)
        Me.lblFix03.Image = CType(resources.GetObject("lblFix03.Image"), System.Drawing.Image)
        Me.lblFix03.ImageAlign = CType(resources.GetObject("lblFix03.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFix03.ImageIndex = CType(resources.GetObject("lblFix03.ImageIndex"), Integer)
        Me.lblFix03.ImeMode = CType(resources.GetObject("lblFix03.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFix03.Location = CType(resources.GetObject("lblFix03.Location"), System.Drawing.Point)
        Me.lblFix03.Name = "lblFix03"
        Me.lblFix03.RightToLeft = CType(resources.GetObject("lblFix03.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFix03.Size = CType(resources.GetObject("lblFix03.Size"), System.Drawing.Size)
        Me.lblFix03.TabIndex = CType(resources.GetObject("lblFix03.TabIndex"), Integer)
        Me.lblFix03.Text = resources.GetString("lblFix03.Text")
        Me.lblFix03.TextAlign = CType(resources.GetObject("lblFix03.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFix03.Visible = CType(resources.GetObject("lblFix03.Visible"), Boolean)
        '
        'txtLastName
        '
        Me.txtLastName.AccessibleDescription = resources.GetString("txtLastName.AccessibleDescription")
        Me.txtLastName.AccessibleName = resources.GetString("txtLastName.AccessibleName")
        Me.txtLastName.Anchor = CType(resources.GetObject("txtLastName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtLastName.AutoSize = CType(resources.GetObject("txtLastName.AutoSize"), Boolean)
        Me.txtLastName.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.txtLastName.BackgroundImage = CType(resources.GetObject("txtLastName.BackgroundImage"), System.Drawing.Image)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub


End Class
