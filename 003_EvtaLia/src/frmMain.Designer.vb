Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form デザイナにより生成されたコード "

    'Form がコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないで下さい。
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents imgListMain As System.Windows.Forms.ImageList
    Friend WithEvents tmrFirst As System.Windows.Forms.Timer
    Friend WithEvents tlbMain As System.Windows.Forms.ToolBar
    Friend WithEvents tlbButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem32 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem33 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem51 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem52 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem53 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem54 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem61 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents staBarMain As System.Windows.Forms.StatusBar
    Friend WithEvents dlgPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents dlgPrnPrev As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem35 As System.Windows.Forms.MenuItem
    Friend WithEvents tlbButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbButton14 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbButton15 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem36 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem62 As System.Windows.Forms.MenuItem
    Friend WithEvents tlbButton16 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbButton17 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbButton18 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbButton19 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbButton20 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuItem11 = New System.Windows.Forms.MenuItem
        Me.mnuItem12 = New System.Windows.Forms.MenuItem
        Me.mnuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.mnuItem15 = New System.Windows.Forms.MenuItem
        Me.mnuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuItem21 = New System.Windows.Forms.MenuItem
        Me.mnuItem22 = New System.Windows.Forms.MenuItem
        Me.mnuItem18 = New System.Windows.Forms.MenuItem
        Me.mnuItem23 = New System.Windows.Forms.MenuItem
        Me.mnuItem24 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuItem25 = New System.Windows.Forms.MenuItem
        Me.mnuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuItem31 = New System.Windows.Forms.MenuItem
        Me.mnuItem19 = New System.Windows.Forms.MenuItem
        Me.mnuItem32 = New System.Windows.Forms.MenuItem
        Me.mnuItem33 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuItem34 = New System.Windows.Forms.MenuItem
        Me.mnuItem35 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuItem36 = New System.Windows.Forms.MenuItem
        Me.mnuItem8 = New System.Windows.Forms.MenuItem
        Me.mnuItem51 = New System.Windows.Forms.MenuItem
        Me.mnuItem52 = New System.Windows.Forms.MenuItem
        Me.mnuItem53 = New System.Windows.Forms.MenuItem
        Me.mnuItem54 = New System.Windows.Forms.MenuItem
        Me.mnuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuItem61 = New System.Windows.Forms.MenuItem
        Me.mnuItem62 = New System.Windows.Forms.MenuItem
        Me.tlbMain = New System.Windows.Forms.ToolBar
        Me.tlbButton3 = New System.Windows.Forms.ToolBarButton
        Me.tlbButton4 = New System.Windows.Forms.ToolBarButton
        Me.tlbButton5 = New System.Windows.Forms.ToolBarButton
        Me.tlbButton6 = New System.Windows.Forms.ToolBarButton
        Me.tlbButton7 = New System.Windows.Forms.ToolBarButton
        Me.tlbButton8 = New System.Windows.Forms.ToolBarButton
        Me.tlbButton9 = New System.Windows.Forms.ToolBarButton
        Me.tlbButton10 = New System.Windows.Forms.ToolBarButton
        Me.tlbButton14 = New System.Windows.Forms.ToolBarButton
        Me.tlbButton15 = New System.Windows.Forms.ToolBarButton
        Me.tlbButton16 = New System.Windows.Forms.ToolBarButton
        Me.tlbButton17 = New System.Windows.Forms.ToolBarButton
        Me.tlbButton18 = New System.Windows.Forms.ToolBarButton
        Me.tlbButton19 = New System.Windows.Forms.ToolBarButton
        Me.tlbButton20 = New System.Windows.Forms.ToolBarButton
        Me.imgListMain = New System.Windows.Forms.ImageList(Me.components)
        Me.tmrFirst = New System.Windows.Forms.Timer(Me.components)
        Me.staBarMain = New System.Windows.Forms.StatusBar
        Me.dlgPrint = New System.Windows.Forms.PrintDialog
        Me.dlgPrnPrev = New System.Windows.Forms.PrintPreviewDialog
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuItem1, Me.mnuItem2, Me.mnuItem3, Me.mnuItem8, Me.mnuItem6})
        Me.mnuMain.RightToLeft = CType(resources.GetObject("mnuMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'mnuItem1
        '
        Me.mnuItem1.Enabled = CType(resources.GetObject("mnuItem1.Enabled"), Boolean)
        Me.mnuItem1.Index = 0
        Me.mnuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuItem11, Me.mnuItem12, Me.mnuItem13, Me.MenuItem14, Me.mnuItem15})
        Me.mnuItem1.Shortcut = CType(resources.GetObject("mnuItem1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem1.ShowShortcut = CType(resources.GetObject("mnuItem1.ShowShortcut"), Boolean)
        Me.mnuItem1.Text = resources.GetString("mnuItem1.Text")
        Me.mnuItem1.Visible = CType(resources.GetObject("mnuItem1.Visible"), Boolean)
        '
        'mnuItem11
        '
        Me.mnuItem11.Enabled = CType(resources.GetObject("mnuItem11.Enabled"), Boolean)
        Me.mnuItem11.Index = 0
        Me.mnuItem11.Shortcut = CType(resources.GetObject("mnuItem11.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem11.ShowShortcut = CType(resources.GetObject("mnuItem11.ShowShortcut"), Boolean)
        Me.mnuItem11.Text = resources.GetString("mnuItem11.Text")
        Me.mnuItem11.Visible = CType(resources.GetObject("mnuItem11.Visible"), Boolean)
        '
        'mnuItem12
        '
        Me.mnuItem12.Enabled = CType(resources.GetObject("mnuItem12.Enabled"), Boolean)
        Me.mnuItem12.Index = 1
        Me.mnuItem12.Shortcut = CType(resources.GetObject("mnuItem12.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem12.ShowShortcut = CType(resources.GetObject("mnuItem12.ShowShortcut"), Boolean)
        Me.mnuItem12.Text = resources.GetString("mnuItem12.Text")
        Me.mnuItem12.Visible = CType(resources.GetObject("mnuItem12.Visible"), Boolean)
        '
        'mnuItem13
        '
        Me.mnuItem13.Enabled = CType(resources.GetObject("mnuItem13.Enabled"), Boolean)
        Me.mnuItem13.Index = 2
        Me.mnuItem13.Shortcut = CType(resources.GetObject("mnuItem13.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem13.ShowShortcut = CType(resources.GetObject("mnuItem13.ShowShortcut"), Boolean)
        Me.mnuItem13.Text = resources.GetString("mnuItem13.Text")
        Me.mnuItem13.Visible = CType(resources.GetObject("mnuItem13.Visible"), Boolean)
        '
        'MenuItem14
        '
        Me.MenuItem14.Enabled = CType(resources.GetObject("MenuItem14.Enabled"), Boolean)
        Me.MenuItem14.Index = 3
        Me.MenuItem14.Shortcut = CType(resources.GetObject("MenuItem14.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem14.ShowShortcut = CType(resources.GetObject("MenuItem14.ShowShortcut"), Boolean)
        Me.MenuItem14.Text = resources.GetString("MenuItem14.Text")
        Me.MenuItem14.Visible = CType(resources.GetObject("MenuItem14.Visible"), Boolean)
        '
        'mnuItem15
        '
        Me.mnuItem15.Enabled = CType(resources.GetObject("mnuItem15.Enabled"), Boolean)
        Me.mnuItem15.Index = 4
        Me.mnuItem15.OwnerDraw = True
        Me.mnuItem15.Shortcut = CType(resources.GetObject("mnuItem15.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem15.ShowShortcut = CType(resources.GetObject("mnuItem15.ShowShortcut"), Boolean)
        Me.mnuItem15.Text = resources.GetString("mnuItem15.Text")
        Me.mnuItem15.Visible = CType(resources.GetObject("mnuItem15.Visible"), Boolean)
        '
        'mnuItem2
        '
        Me.mnuItem2.Enabled = CType(resources.GetObject("mnuItem2.Enabled"), Boolean)
        Me.mnuItem2.Index = 1
        Me.mnuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuItem21, Me.mnuItem22, Me.mnuItem18, Me.mnuItem23, Me.mnuItem24, Me.MenuItem3, Me.mnuItem25})
        Me.mnuItem2.Shortcut = CType(resources.GetObject("mnuItem2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem2.ShowShortcut = CType(resources.GetObject("mnuItem2.ShowShortcut"), Boolean)
        Me.mnuItem2.Text = resources.GetString("mnuItem2.Text")
        Me.mnuItem2.Visible = CType(resources.GetObject("mnuItem2.Visible"), Boolean)
        '
        'mnuItem21
        '
        Me.mnuItem21.Enabled = CType(resources.GetObject("mnuItem21.Enabled"), Boolean)
        Me.mnuItem21.Index = 0
        Me.mnuItem21.Shortcut = CType(resources.GetObject("mnuItem21.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem21.ShowShortcut = CType(resources.GetObject("mnuItem21.ShowShortcut"), Boolean)
        Me.mnuItem21.Text = resources.GetString("mnuItem21.Text")
        Me.mnuItem21.Visible = CType(resources.GetObject("mnuItem21.Visible"), Boolean)
        '
        'mnuItem22
        '
        Me.mnuItem22.Enabled = CType(resources.GetObject("mnuItem22.Enabled"), Boolean)
        Me.mnuItem22.Index = 1
        Me.mnuItem22.Shortcut = CType(resources.GetObject("mnuItem22.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem22.ShowShortcut = CType(resources.GetObject("mnuItem22.ShowShortcut"), Boolean)
        Me.mnuItem22.Text = resources.GetString("mnuItem22.Text")
        Me.mnuItem22.Visible = CType(resources.GetObject("mnuItem22.Visible"), Boolean)
        '
        'mnuItem18
        '
        Me.mnuItem18.Enabled = CType(resources.GetObject("mnuItem18.Enabled"), Boolean)
        Me.mnuItem18.Index = 2
        Me.mnuItem18.Shortcut = CType(resources.GetObject("mnuItem18.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem18.ShowShortcut = CType(resources.GetObject("mnuItem18.ShowShortcut"), Boolean)
        Me.mnuItem18.Text = resources.GetString("mnuItem18.Text")
        Me.mnuItem18.Visible = CType(resources.GetObject("mnuItem18.Visible"), Boolean)
        '
        'mnuItem23
        '
        Me.mnuItem23.Enabled = CType(resources.GetObject("mnuItem23.Enabled"), Boolean)
        Me.mnuItem23.Index = 3
        Me.mnuItem23.Shortcut = CType(resources.GetObject("mnuItem23.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem23.ShowShortcut = CType(resources.GetObject("mnuItem23.ShowShortcut"), Boolean)
        Me.mnuItem23.Text = resources.GetString("mnuItem23.Text")
        Me.mnuItem23.Visible = CType(resources.GetObject("mnuItem23.Visible"), Boolean)
        '
        'mnuItem24
        '
        Me.mnuItem24.Enabled = CType(resources.GetObject("mnuItem24.Enabled"), Boolean)
        Me.mnuItem24.Index = 4
        Me.mnuItem24.Shortcut = CType(resources.GetObject("mnuItem24.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem24.ShowShortcut = CType(resources.GetObject("mnuItem24.ShowShortcut"), Boolean)
        Me.mnuItem24.Text = resources.GetString("mnuItem24.Text")
        Me.mnuItem24.Visible = CType(resources.GetObject("mnuItem24.Visible"), Boolean)
        '
        'MenuItem3
        '
        Me.MenuItem3.Enabled = CType(resources.GetObject("MenuItem3.Enabled"), Boolean)
        Me.MenuItem3.Index = 5
        Me.MenuItem3.Shortcut = CType(resources.GetObject("MenuItem3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem3.ShowShortcut = CType(resources.GetObject("MenuItem3.ShowShortcut"), Boolean)
        Me.MenuItem3.Text = resources.GetString("MenuItem3.Text")
        Me.MenuItem3.Visible = CType(resources.GetObject("MenuItem3.Visible"), Boolean)
        '
        'mnuItem25
        '
        Me.mnuItem25.Enabled = CType(resources.GetObject("mnuItem25.Enabled"), Boolean)
        Me.mnuItem25.Index = 6
        Me.mnuItem25.Shortcut = CType(resources.GetObject("mnuItem25.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem25.ShowShortcut = CType(resources.GetObject("mnuItem25.ShowShortcut"), Boolean)
        Me.mnuItem25.Text = resources.GetString("mnuItem25.Text")
        Me.mnuItem25.Visible = CType(resources.GetObject("mnuItem25.Visible"), Boolean)
        '
        'mnuItem3
        '
        Me.mnuItem3.Enabled = CType(resources.GetObject("mnuItem3.Enabled"), Boolean)
        Me.mnuItem3.Index = 2
        Me.mnuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuItem31, Me.mnuItem19, Me.mnuItem32, Me.mnuItem33, Me.MenuItem1, Me.mnuItem34, Me.mnuItem35, Me.MenuItem2, Me.mnuItem36})
        Me.mnuItem3.Shortcut = CType(resources.GetObject("mnuItem3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem3.ShowShortcut = CType(resources.GetObject("mnuItem3.ShowShortcut"), Boolean)
        Me.mnuItem3.Text = resources.GetString("mnuItem3.Text")
        Me.mnuItem3.Visible = CType(resources.GetObject("mnuItem3.Visible"), Boolean)
        '
        'mnuItem31
        '
        Me.mnuItem31.Enabled = CType(resources.GetObject("mnuItem31.Enabled"), Boolean)
        Me.mnuItem31.Index = 0
        Me.mnuItem31.Shortcut = CType(resources.GetObject("mnuItem31.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem31.ShowShortcut = CType(resources.GetObject("mnuItem31.ShowShortcut"), Boolean)
        Me.mnuItem31.Text = resources.GetString("mnuItem31.Text")
        Me.mnuItem31.Visible = CType(resources.GetObject("mnuItem31.Visible"), Boolean)
        '
        'mnuItem19
        '
        Me.mnuItem19.Enabled = CType(resources.GetObject("mnuItem19.Enabled"), Boolean)
        Me.mnuItem19.Index = 1
        Me.mnuItem19.Shortcut = CType(resources.GetObject("mnuItem19.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem19.ShowShortcut = CType(resources.GetObject("mnuItem19.ShowShortcut"), Boolean)
        Me.mnuItem19.Text = resources.GetString("mnuItem19.Text")
        Me.mnuItem19.Visible = CType(resources.GetObject("mnuItem19.Visible"), Boolean)
        '
        'mnuItem32
        '
        Me.mnuItem32.Enabled = CType(resources.GetObject("mnuItem32.Enabled"), Boolean)
        Me.mnuItem32.Index = 2
        Me.mnuItem32.Shortcut = CType(resources.GetObject("mnuItem32.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem32.ShowShortcut = CType(resources.GetObject("mnuItem32.ShowShortcut"), Boolean)
        Me.mnuItem32.Text = resources.GetString("mnuItem32.Text")
        Me.mnuItem32.Visible = CType(resources.GetObject("mnuItem32.Visible"), Boolean)
        '
        'mnuItem33
        '
        Me.mnuItem33.Enabled = CType(resources.GetObject("mnuItem33.Enabled"), Boolean)
        Me.mnuItem33.Index = 3
        Me.mnuItem33.Shortcut = CType(resources.GetObject("mnuItem33.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem33.ShowShortcut = CType(resources.GetObject("mnuItem33.ShowShortcut"), Boolean)
        Me.mnuItem33.Text = resources.GetString("mnuItem33.Text")
        Me.mnuItem33.Visible = CType(resources.GetObject("mnuItem33.Visible"), Boolean)
        '
        'MenuItem1
        '
        Me.MenuItem1.Enabled = CType(resources.GetObject("MenuItem1.Enabled"), Boolean)
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Shortcut = CType(resources.GetObject("MenuItem1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem1.ShowShortcut = CType(resources.GetObject("MenuItem1.ShowShortcut"), Boolean)
        Me.MenuItem1.Text = resources.GetString("MenuItem1.Text")
        Me.MenuItem1.Visible = CType(resources.GetObject("MenuItem1.Visible"), Boolean)
        '
        'mnuItem34
        '
        Me.mnuItem34.Enabled = CType(resources.GetObject("mnuItem34.Enabled"), Boolean)
        Me.mnuItem34.Index = 5
        Me.mnuItem34.Shortcut = CType(resources.GetObject("mnuItem34.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem34.ShowShortcut = CType(resources.GetObject("mnuItem34.ShowShortcut"), Boolean)
        Me.mnuItem34.Text = resources.GetString("mnuItem34.Text")
        Me.mnuItem34.Visible = CType(resources.GetObject("mnuItem34.Visible"), Boolean)
        '
        'mnuItem35
        '
        Me.mnuItem35.Enabled = CType(resources.GetObject("mnuItem35.Enabled"), Boolean)
        Me.mnuItem35.Index = 6
        Me.mnuItem35.Shortcut = CType(resources.GetObject("mnuItem35.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem35.ShowShortcut = CType(resources.GetObject("mnuItem35.ShowShortcut"), Boolean)
        Me.mnuItem35.Text = resources.GetString("mnuItem35.Text")
        Me.mnuItem35.Visible = CType(resources.GetObject("mnuItem35.Visible"), Boolean)
        '
        'MenuItem2
        '
        Me.MenuItem2.Enabled = CType(resources.GetObject("MenuItem2.Enabled"), Boolean)
        Me.MenuItem2.Index = 7
        Me.MenuItem2.Shortcut = CType(resources.GetObject("MenuItem2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem2.ShowShortcut = CType(resources.GetObject("MenuItem2.ShowShortcut"), Boolean)
        Me.MenuItem2.Text = resources.GetString("MenuItem2.Text")
        Me.MenuItem2.Visible = CType(resources.GetObject("MenuItem2.Visible"), Boolean)
        '
        'mnuItem36
        '
        Me.mnuItem36.Enabled = CType(resources.GetObject("mnuItem36.Enabled"), Boolean)
        Me.mnuItem36.Index = 8
        Me.mnuItem36.Shortcut = CType(resources.GetObject("mnuItem36.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem36.ShowShortcut = CType(resources.GetObject("mnuItem36.ShowShortcut"), Boolean)
        Me.mnuItem36.Text = resources.GetString("mnuItem36.Text")
        Me.mnuItem36.Visible = CType(resources.GetObject("mnuItem36.Visible"), Boolean)
        '
        'mnuItem8
        '
        Me.mnuItem8.Enabled = CType(resources.GetObject("mnuItem8.Enabled"), Boolean)
        Me.mnuItem8.Index = 3
        Me.mnuItem8.MdiList = True
        Me.mnuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuItem51, Me.mnuItem52, Me.mnuItem53, Me.mnuItem54})
        Me.mnuItem8.Shortcut = CType(resources.GetObject("mnuItem8.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem8.ShowShortcut = CType(resources.GetObject("mnuItem8.ShowShortcut"), Boolean)
        Me.mnuItem8.Text = resources.GetString("mnuItem8.Text")
        Me.mnuItem8.Visible = CType(resources.GetObject("mnuItem8.Visible"), Boolean)
        '
        'mnuItem51
        '
        Me.mnuItem51.Enabled = CType(resources.GetObject("mnuItem51.Enabled"), Boolean)
        Me.mnuItem51.Index = 0
        Me.mnuItem51.Shortcut = CType(resources.GetObject("mnuItem51.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem51.ShowShortcut = CType(resources.GetObject("mnuItem51.ShowShortcut"), Boolean)
        Me.mnuItem51.Text = resources.GetString("mnuItem51.Text")
        Me.mnuItem51.Visible = CType(resources.GetObject("mnuItem51.Visible"), Boolean)
        '
        'mnuItem52
        '
        Me.mnuItem52.Enabled = CType(resources.GetObject("mnuItem52.Enabled"), Boolean)
        Me.mnuItem52.Index = 1
        Me.mnuItem52.Shortcut = CType(resources.GetObject("mnuItem52.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem52.ShowShortcut = CType(resources.GetObject("mnuItem52.ShowShortcut"), Boolean)
        Me.mnuItem52.Text = resources.GetString("mnuItem52.Text")
        Me.mnuItem52.Visible = CType(resources.GetObject("mnuItem52.Visible"), Boolean)
        '
        'mnuItem53
        '
        Me.mnuItem53.Enabled = CType(resources.GetObject("mnuItem53.Enabled"), Boolean)
        Me.mnuItem53.Index = 2
        Me.mnuItem53.Shortcut = CType(resources.GetObject("mnuItem53.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem53.ShowShortcut = CType(resources.GetObject("mnuItem53.ShowShortcut"), Boolean)
        Me.mnuItem53.Text = resources.GetString("mnuItem53.Text")
        Me.mnuItem53.Visible = CType(resources.GetObject("mnuItem53.Visible"), Boolean)
        '
        'mnuItem54
        '
        Me.mnuItem54.Enabled = CType(resources.GetObject("mnuItem54.Enabled"), Boolean)
        Me.mnuItem54.Index = 3
        Me.mnuItem54.Shortcut = CType(resources.GetObject("mnuItem54.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem54.ShowShortcut = CType(resources.GetObject("mnuItem54.ShowShortcut"), Boolean)
        Me.mnuItem54.Text = resources.GetString("mnuItem54.Text")
        Me.mnuItem54.Visible = CType(resources.GetObject("mnuItem54.Visible"), Boolean)
        '
        'mnuItem6
        '
        Me.mnuItem6.Enabled = CType(resources.GetObject("mnuItem6.Enabled"), Boolean)
        Me.mnuItem6.Index = 4
        Me.mnuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuItem61, Me.mnuItem62})
        Me.mnuItem6.Shortcut = CType(resources.GetObject("mnuItem6.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem6.ShowShortcut = CType(resources.GetObject("mnuItem6.ShowShortcut"), Boolean)
        Me.mnuItem6.Text = resources.GetString("mnuItem6.Text")
        Me.mnuItem6.Visible = CType(resources.GetObject("mnuItem6.Visible"), Boolean)
        '
        'mnuItem61
        '
        Me.mnuItem61.Enabled = CType(resources.GetObject("mnuItem61.Enabled"), Boolean)
        Me.mnuItem61.Index = 0
        Me.mnuItem61.Shortcut = CType(resources.GetObject("mnuItem61.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem61.ShowShortcut = CType(resources.GetObject("mnuItem61.ShowShortcut"), Boolean)
        Me.mnuItem61.Text = resources.GetString("mnuItem61.Text")
        Me.mnuItem61.Visible = CType(resources.GetObject("mnuItem61.Visible"), Boolean)
        '
        'mnuItem62
        '
        Me.mnuItem62.Enabled = CType(resources.GetObject("mnuItem62.Enabled"), Boolean)
        Me.mnuItem62.Index = 1
        Me.mnuItem62.Shortcut = CType(resources.GetObject("mnuItem62.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItem62.ShowShortcut = CType(resources.GetObject("mnuItem62.ShowShortcut"), Boolean)
        Me.mnuItem62.Text = resources.GetString("mnuItem62.Text")
        Me.mnuItem62.Visible = CType(resources.GetObject("mnuItem62.Visible"), Boolean)
        '
        'tlbMain
        '
        Me.tlbMain.AccessibleDescription = resources.GetString("tlbMain.AccessibleDescription")
        Me.tlbMain.AccessibleName = resources.GetString("tlbMain.AccessibleName")
        Me.tlbMain.Anchor = CType(resources.GetObject("tlbMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tlbMain.Appearance = CType(resources.GetObject("tlbMain.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.tlbMain.AutoSize = CType(resources.GetObject("tlbMain.AutoSize"), Boolean)
        Me.tlbMain.BackgroundImage = CType(resources.GetObject("tlbMain.BackgroundImage"), System.Drawing.Image)
        Me.tlbMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlbMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlbButton3, Me.tlbButton4, Me.tlbButton5, Me.tlbButton6, Me.tlbButton7, Me.tlbButton8, Me.tlbButton9, Me.tlbButton10, Me.tlbButton14, Me.tlbButton15, Me.tlbButton16, Me.tlbButton17, Me.tlbButton18, Me.tlbButton19, Me.tlbButton20})
        Me.tlbMain.ButtonSize = CType(resources.GetObject("tlbMain.ButtonSize"), System.Drawing.Size)
        Me.tlbMain.Dock = CType(resources.GetObject("tlbMain.Dock"), System.Windows.Forms.DockStyle)
        Me.tlbMain.DropDownArrows = CType(resources.GetObject("tlbMain.DropDownArrows"), Boolean)
        Me.tlbMain.Enabled = CType(resources.GetObject("tlbMain.Enabled"), Boolean)
        Me.tlbMain.Font = CType(resources.GetObject("tlbMain.Font"), System.Drawing.Font)
        Me.tlbMain.ImageList = Me.imgListMain
        Me.tlbMain.ImeMode = CType(resources.GetObject("tlbMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tlbMain.Location = CType(resources.GetObject("tlbMain.Location"), System.Drawing.Point)
        Me.tlbMain.Name = "tlbMain"
        Me.tlbMain.RightToLeft = CType(resources.GetObject("tlbMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tlbMain.ShowToolTips = CType(resources.GetObject("tlbMain.ShowToolTips"), Boolean)
        Me.tlbMain.Size = CType(resources.GetObject("tlbMain.Size"), System.Drawing.Size)
        Me.tlbMain.TabIndex = CType(resources.GetObject("tlbMain.TabIndex"), Integer)
        Me.tlbMain.TextAlign = CType(resources.GetObject("tlbMain.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.tlbMain.Visible = CType(resources.GetObject("tlbMain.Visible"), Boolean)
        Me.tlbMain.Wrappable = CType(resources.GetObject("tlbMain.Wrappable"), Boolean)
        '
        'tlbButton3
        '
        Me.tlbButton3.Enabled = CType(resources.GetObject("tlbButton3.Enabled"), Boolean)
        Me.tlbButton3.ImageIndex = CType(resources.GetObject("tlbButton3.ImageIndex"), Integer)
        Me.tlbButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbButton3.Text = resources.GetString("tlbButton3.Text")
        Me.tlbButton3.ToolTipText = resources.GetString("tlbButton3.ToolTipText")
        Me.tlbButton3.Visible = CType(resources.GetObject("tlbButton3.Visible"), Boolean)
        '
        'tlbButton4
        '
        Me.tlbButton4.Enabled = CType(resources.GetObject("tlbButton4.Enabled"), Boolean)
        Me.tlbButton4.ImageIndex = CType(resources.GetObject("tlbButton4.ImageIndex"), Integer)
        Me.tlbButton4.Text = resources.GetString("tlbButton4.Text")
        Me.tlbButton4.ToolTipText = resources.GetString("tlbButton4.ToolTipText")
        Me.tlbButton4.Visible = CType(resources.GetObject("tlbButton4.Visible"), Boolean)
        '
        'tlbButton5
        '
        Me.tlbButton5.Enabled = CType(resources.GetObject("tlbButton5.Enabled"), Boolean)
        Me.tlbButton5.ImageIndex = CType(resources.GetObject("tlbButton5.ImageIndex"), Integer)
        Me.tlbButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbButton5.Text = resources.GetString("tlbButton5.Text")
        Me.tlbButton5.ToolTipText = resources.GetString("tlbButton5.ToolTipText")
        Me.tlbButton5.Visible = CType(resources.GetObject("tlbButton5.Visible"), Boolean)
        '
        'tlbButton6
        '
        Me.tlbButton6.Enabled = CType(resources.GetObject("tlbButton6.Enabled"), Boolean)
        Me.tlbButton6.ImageIndex = CType(resources.GetObject("tlbButton6.ImageIndex"), Integer)
        Me.tlbButton6.Text = resources.GetString("tlbButton6.Text")
        Me.tlbButton6.ToolTipText = resources.GetString("tlbButton6.ToolTipText")
        Me.tlbButton6.Visible = CType(resources.GetObject("tlbButton6.Visible"), Boolean)
        '
        'tlbButton7
        '
        Me.tlbButton7.Enabled = CType(resources.GetObject("tlbButton7.Enabled"), Boolean)
        Me.tlbButton7.ImageIndex = CType(resources.GetObject("tlbButton7.ImageIndex"), Integer)
        Me.tlbButton7.Text = resources.GetString("tlbButton7.Text")
        Me.tlbButton7.ToolTipText = resources.GetString("tlbButton7.ToolTipText")
        Me.tlbButton7.Visible = CType(resources.GetObject("tlbButton7.Visible"), Boolean)
        '
        'tlbButton8
        '
        Me.tlbButton8.Enabled = CType(resources.GetObject("tlbButton8.Enabled"), Boolean)
        Me.tlbButton8.ImageIndex = CType(resources.GetObject("tlbButton8.ImageIndex"), Integer)
        Me.tlbButton8.Text = resources.GetString("tlbButton8.Text")
        Me.tlbButton8.ToolTipText = resources.GetString("tlbButton8.ToolTipText")
        Me.tlbButton8.Visible = CType(resources.GetObject("tlbButton8.Visible"), Boolean)
        '
        'tlbButton9
        '
        Me.tlbButton9.Enabled = CType(resources.GetObject("tlbButton9.Enabled"), Boolean)
        Me.tlbButton9.ImageIndex = CType(resources.GetObject("tlbButton9.ImageIndex"), Integer)
        Me.tlbButton9.Text = resources.GetString("tlbButton9.Text")
        Me.tlbButton9.ToolTipText = resources.GetString("tlbButton9.ToolTipText")
        Me.tlbButton9.Visible = CType(resources.GetObject("tlbButton9.Visible"), Boolean)
        '
        'tlbButton10
        '
        Me.tlbButton10.Enabled = CType(resources.GetObject("tlbButton10.Enabled"), Boolean)
        Me.tlbButton10.ImageIndex = CType(resources.GetObject("tlbButton10.ImageIndex"), Integer)
        Me.tlbButton10.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbButton10.Text = resources.GetString("tlbButton10.Text")
        Me.tlbButton10.ToolTipText = resources.GetString("tlbButton10.ToolTipText")
        Me.tlbButton10.Visible = CType(resources.GetObject("tlbButton10.Visible"), Boolean)
        '
        'tlbButton14
        '
        Me.tlbButton14.Enabled = CType(resources.GetObject("tlbButton14.Enabled"), Boolean)
        Me.tlbButton14.ImageIndex = CType(resources.GetObject("tlbButton14.ImageIndex"), Integer)
        Me.tlbButton14.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbButton14.Text = resources.GetString("tlbButton14.Text")
        Me.tlbButton14.ToolTipText = resources.GetString("tlbButton14.ToolTipText")
        Me.tlbButton14.Visible = CType(resources.GetObject("tlbButton14.Visible"), Boolean)
        '
        'tlbButton15
        '
        Me.tlbButton15.Enabled = CType(resources.GetObject("tlbButton15.Enabled"), Boolean)
        Me.tlbButton15.ImageIndex = CType(resources.GetObject("tlbButton15.ImageIndex"), Integer)
        Me.tlbButton15.Text = resources.GetString("tlbButton15.Text")
        Me.tlbButton15.ToolTipText = resources.GetString("tlbButton15.ToolTipText")
        Me.tlbButton15.Visible = CType(resources.GetObject("tlbButton15.Visible"), Boolean)
        '
        'tlbButton16
        '
        Me.tlbButton16.Enabled = CType(resources.GetObject("tlbButton16.Enabled"), Boolean)
        Me.tlbButton16.ImageIndex = CType(resources.GetObject("tlbButton16.ImageIndex"), Integer)
        Me.tlbButton16.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbButton16.Text = resources.GetString("tlbButton16.Text")
        Me.tlbButton16.ToolTipText = resources.GetString("tlbButton16.ToolTipText")
        Me.tlbButton16.Visible = CType(resources.GetObject("tlbButton16.Visible"), Boolean)
        '
        'tlbButton17
        '
        Me.tlbButton17.Enabled = CType(resources.GetObject("tlbButton17.Enabled"), Boolean)
        Me.tlbButton17.ImageIndex = CType(resources.GetObject("tlbButton17.ImageIndex"), Integer)
        Me.tlbButton17.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbButton17.Text = resources.GetString("tlbButton17.Text")
        Me.tlbButton17.ToolTipText = resources.GetString("tlbButton17.ToolTipText")
        Me.tlbButton17.Visible = CType(resources.GetObject("tlbButton17.Visible"), Boolean)
        '
        'tlbButton18
        '
        Me.tlbButton18.Enabled = CType(resources.GetObject("tlbButton18.Enabled"), Boolean)
        Me.tlbButton18.ImageIndex = CType(resources.GetObject("tlbButton18.ImageIndex"), Integer)
        Me.tlbButton18.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbButton18.Text = resources.GetString("tlbButton18.Text")
        Me.tlbButton18.ToolTipText = resources.GetString("tlbButton18.ToolTipText")
        Me.tlbButton18.Visible = CType(resources.GetObject("tlbButton18.Visible"), Boolean)
        '
        'tlbButton19
        '
        Me.tlbButton19.Enabled = CType(resources.GetObject("tlbButton19.Enabled"), Boolean)
        Me.tlbButton19.ImageIndex = CType(resources.GetObject("tlbButton19.ImageIndex"), Integer)
        Me.tlbButton19.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tlbButton19.Text = resources.GetString("tlbButton19.Text")
        Me.tlbButton19.ToolTipText = resources.GetString("tlbButton19.ToolTipText")
        Me.tlbButton19.Visible = CType(resources.GetObject("tlbButton19.Visible"), Boolean)
        '
        'tlbButton20
        '
        Me.tlbButton20.Enabled = CType(resources.GetObject("tlbButton20.Enabled"), Boolean)
        Me.tlbButton20.ImageIndex = CType(resources.GetObject("tlbButton20.ImageIndex"), Integer)
        Me.tlbButton20.Text = resources.GetString("tlbButton20.Text")
        Me.tlbButton20.ToolTipText = resources.GetString("tlbButton20.ToolTipText")
        Me.tlbButton20.Visible = CType(resources.GetObject("tlbButton20.Visible"), Boolean)
        '
        'imgListMain
        '
        Me.imgListMain.ImageSize = CType(resources.GetObject("imgListMain.ImageSize"), System.Drawing.Size)
        Me.imgListMain.ImageStream = CType(resources.GetObject("imgListMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgListMain.TransparentColor = System.Drawing.Color.Transparent
        '
        'staBarMain
        '
        Me.staBarMain.AccessibleDescription = resources.GetString("staBarMain.AccessibleDescription")
        Me.staBarMain.AccessibleName = resources.GetString("staBarMain.AccessibleName")
        Me.staBarMain.Anchor = CType(resources.GetObject("staBarMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.staBarMain.BackgroundImage = CType(resources.GetObject("staBarMain.BackgroundImage"), System.Drawing.Image)
        Me.staBarMain.Dock = CType(resources.GetObject("staBarMain.Dock"), System.Windows.Forms.DockStyle)
        Me.staBarMain.Enabled = CType(resources.GetObject("staBarMain.Enabled"), Boolean)
        Me.staBarMain.Font = CType(resources.GetObject("staBarMain.Font"), System.Drawing.Font)
        Me.staBarMain.ImeMode = CType(resources.GetObject("staBarMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.staBarMain.Location = CType(resources.GetObject("staBarMain.Location"), System.Drawing.Point)
        Me.staBarMain.Name = "staBarMain"
        Me.staBarMain.RightToLeft = CType(resources.GetObject("staBarMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.staBarMain.Size = CType(resources.GetObject("staBarMain.Size"), System.Drawing.Size)
        Me.staBarMain.TabIndex = CType(resources.GetObject("staBarMain.TabIndex"), Integer)
        Me.staBarMain.Text = resources.GetString("staBarMain.Text")
        Me.staBarMain.Visible = CType(resources.GetObject("staBarMain.Visible"), Boolean)
        '
        'dlgPrnPrev
        '
        Me.dlgPrnPrev.AccessibleDescription = resources.GetString("dlgPrnPrev.AccessibleDescription")
        Me.dlgPrnPrev.AccessibleName = resources.GetString("dlgPrnPrev.AccessibleName")
        Me.dlgPrnPrev.Anchor = CType(resources.GetObject("dlgPrnPrev.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dlgPrnPrev.AutoScaleBaseSize = CType(resources.GetObject("dlgPrnPrev.AutoScaleBaseSize"), System.Drawing.Size)
        Me.dlgPrnPrev.AutoScroll = CType(resources.GetObject("dlgPrnPrev.AutoScroll"), Boolean)
        Me.dlgPrnPrev.AutoScrollMargin = CType(resources.GetObject("dlgPrnPrev.AutoScrollMargin"), System.Drawing.Size)
        Me.dlgPrnPrev.AutoScrollMinSize = CType(resources.GetObject("dlgPrnPrev.AutoScrollMinSize"), System.Drawing.Size)
        Me.dlgPrnPrev.BackgroundImage = CType(resources.GetObject("dlgPrnPrev.BackgroundImage"), System.Drawing.Image)
        Me.dlgPrnPrev.ClientSize = CType(resources.GetObject("dlgPrnPrev.ClientSize"), System.Drawing.Size)
        Me.dlgPrnPrev.Dock = CType(resources.GetObject("dlgPrnPrev.Dock"), System.Windows.Forms.DockStyle)
        Me.dlgPrnPrev.Enabled = CType(resources.GetObject("dlgPrnPrev.Enabled"), Boolean)
        Me.dlgPrnPrev.Font = CType(resources.GetObject("dlgPrnPrev.Font"), System.Drawing.Font)
        Me.dlgPrnPrev.Icon = CType(resources.GetObject("dlgPrnPrev.Icon"), System.Drawing.Icon)
        Me.dlgPrnPrev.ImeMode = CType(resources.GetObject("dlgPrnPrev.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dlgPrnPrev.Location = CType(resources.GetObject("dlgPrnPrev.Location1"), System.Drawing.Point)
        Me.dlgPrnPrev.MaximumSize = CType(resources.GetObject("dlgPrnPrev.MaximumSize"), System.Drawing.Size)
        Me.dlgPrnPrev.MinimumSize = CType(resources.GetObject("dlgPrnPrev.MinimumSize"), System.Drawing.Size)
        Me.dlgPrnPrev.Name = "dlgPrnPrev"
        Me.dlgPrnPrev.RightToLeft = CType(resources.GetObject("dlgPrnPrev.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dlgPrnPrev.StartPosition = CType(resources.GetObject("dlgPrnPrev.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.dlgPrnPrev.Text = resources.GetString("dlgPrnPrev.Text")
        Me.dlgPrnPrev.TransparencyKey = System.Drawing.Color.Empty
        Me.dlgPrnPrev.Visible = CType(resources.GetObject("dlgPrnPrev.Visible"), Boolean)
        '
        'frmMain
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.staBarMain)
        Me.Controls.Add(Me.tlbMain)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.Menu = Me.mnuMain
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmMain"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
