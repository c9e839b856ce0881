' Defines the construction and shared state of a Windows Forms dialog whose pages sit on the tab
' control tabCntMain, with measurement data tied to a CommABPM.clsABPM object. The constructor
' lets InitializeComponent create every control first, then wraps tabCntMain in clsTabPageManager
' and fixes the page range, starting at page 0. Dispose releases the designer's component
' container before handing off to the base form. The private fields hold the paging position, a
' tree node and folder name, received measurement records and time settings, and mode flags.
Partial Public Class frmRcvData
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer 生成のコード "

    ''' <summary>
    ''' The steps must stay in this order, because the tab manager and the picture boxes only exist
    ''' once InitializeComponent has run.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' clsTabPageManager is built over tabCntMain, so the page count used below comes from that
        ' manager rather than from the tab control directly.
        TabPageManager = New clsTabPageManager(tabCntMain)
        ' lnPageMax is the zero-based index of the last page, so a manager Length of 6 gives 5,
        ' and lnPageNo runs from 0 to lnPageMax.
        lnPageMax = TabPageManager.Length - 1
        lnPageNo = 0
        ' All five check pictures start empty.
        picCheck1.Image = Nothing
        picCheck2.Image = Nothing
        picCheck3.Image = Nothing
        picCheck4.Image = Nothing
        picCheck5.Image = Nothing
        ' Field initializers run before this constructor body, so bFirst is False once
        ' construction finishes even though its declaration sets True.
        bFirst = False
    End Sub

    ''' <summary>
    ''' Only a disposing call releases the components container; the base Dispose runs in both
    ''' cases.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Container that the designer fills with the form's components; it stays Nothing when there
    ''' are none, which Dispose checks.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents picCheck4 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbMeasMode As System.Windows.Forms.ComboBox
    Friend WithEvents picCheck5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblProgress1 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents picCheck1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblProgress4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblProgress2 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents picCheck2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSex As System.Windows.Forms.Label
    Friend WithEvents lblProgress5 As System.Windows.Forms.Label
    Friend WithEvents lblNameLast As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnNewEntryPhase As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents btnNewEntry As System.Windows.Forms.Button
    Friend WithEvents picCheck3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblIDNew As System.Windows.Forms.Label
    Friend WithEvents lblNameFirst As System.Windows.Forms.Label
    Friend WithEvents lblFix10 As System.Windows.Forms.Label
    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents lblFix11 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents lblKarte As System.Windows.Forms.Label
    Friend WithEvents lblFix7 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents lblFix8 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents lblFix9 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnRcvRetry As System.Windows.Forms.Button
    Friend WithEvents btnRcvCancel As System.Windows.Forms.Button
    Friend WithEvents lblFix20 As System.Windows.Forms.Label
    Friend WithEvents lblMeasMode As System.Windows.Forms.Label
    Friend WithEvents lblFix19 As System.Windows.Forms.Label
    Friend WithEvents cmbMeasID As System.Windows.Forms.ComboBox
    Friend WithEvents btnDataSave As System.Windows.Forms.Button
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnNewEntryCancel As System.Windows.Forms.Button
    Friend WithEvents lblBirth As System.Windows.Forms.Label
    ''' <summary>
    ''' FarPoint Spread grid with vasRcvData_Sheet1 as its sheet.
    ''' </summary>
    Friend WithEvents vasRcvData As FarPoint.Win.Spread.FpSpread
    Friend WithEvents vasRcvData_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnNextRcv As System.Windows.Forms.Button
    Friend WithEvents cmbSex As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDataClear As System.Windows.Forms.ComboBox
    Friend WithEvents lstMemo As System.Windows.Forms.ListBox
    Friend WithEvents cmbAdjustTime As System.Windows.Forms.ComboBox
    Friend WithEvents chkAllData As System.Windows.Forms.CheckBox
    Friend WithEvents imgLstTree As System.Windows.Forms.ImageList
    Friend WithEvents txtNameLast As System.Windows.Forms.TextBox
    Friend WithEvents txtNameFirst As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents lblFix5 As System.Windows.Forms.Label
    Friend WithEvents trvGroup As System.Windows.Forms.TreeView
    Friend WithEvents lblProgress3 As System.Windows.Forms.Label
    Friend WithEvents txtKarte As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dtpBirth As System.Windows.Forms.DateTimePicker
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents tabCntMain As System.Windows.Forms.TabControl
    Friend WithEvents lblFix1 As System.Windows.Forms.Label
    Friend WithEvents lblFix4 As System.Windows.Forms.Label
    Friend WithEvents lblFix3 As System.Windows.Forms.Label
    Friend WithEvents lblFix2 As System.Windows.Forms.Label

#End Region

    '-- 2005/10/26 --------------------------------------------------
    Private WithEvents mABPM As CommABPM.clsABPM
    '----------------------------------------------------------------
    Private TabPageManager As clsTabPageManager
    ''' <summary>
    ''' Current page index, counted from 0.
    ''' </summary>
    Private lnPageNo As Long    'ページ番号
    ''' <summary>
    ''' Highest page index, set once in the constructor.
    ''' </summary>
    Private lnPageMax As Long   'ページ最大数
    Private tndTemp As System.Windows.Forms.TreeNode
    Private sKeepFolder As String
    ''' <summary>
    ''' Starts as an empty string instead of Nothing.
    ''' </summary>
    Private sAutoMach As String = ""
    ''' <summary>
    ''' Array of measurement records declared by clsABPM; it holds nothing until it is assigned.
    ''' </summary>
    Private tMeasData() As CommABPM.clsABPM.tMeasData
    ''' <summary>
    ''' Time settings in the structure declared by clsABPM.
    ''' </summary>
    Private tTimeSet As CommABPM.clsABPM.tTimeSet
    Private bEntry As Boolean
    ''' <summary>
    ''' True here, but the constructor overwrites it with False.
    ''' </summary>
    Private bFirst As Boolean = True    '初回時用
    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Private bEraseMode As Boolean = False   '2007/11/26 Add
    ''' <summary>
    ''' Starts False, like bEraseMode.
    ''' </summary>
    Private bTmsetMode As Boolean = False   '2007/11/26 Add
End Class
