' Declares the state and controls for a Windows Forms window that displays measurement graphs:
' patient identifiers, graph drawing settings, measurement and average data arrays, reference-line
' value tables, and the designer-created panels, toolbar buttons, check boxes, combo boxes, grids
' and timers. The constructor lets field initializers run before InitializeComponent builds the
' controls, and Dispose releases the designer container before handing off to the base form.
Option Strict Off
Option Explicit On

Partial Public Class frmDspGraph
	Inherits System.Windows.Forms.Form

    Private _PatientID As Long
    Private _PatientName As String
    Private _DataID() As String
    ''' <summary>
    ''' Both time strings start as empty rather than Nothing, so string operations on them before
    ''' assignment do not need a Nothing check.
    ''' </summary>
    Private _RiseTime As String = ""
    Private _BedTime As String = ""

	' グラフ描画制御用変数
	Private lnDrawMode As clsGraphManager.GraphDrawMode
	Private nX As Integer
	Private nY As Integer
	''' <summary>
	''' In VB one As clause covers every name in the list, so picW and picH are both Integer, as are
	''' picWsub and picHsub on the next line.
	''' </summary>
	Private picW, picH As Integer
	Private picWsub, picHsub As Integer
	Private pos As Point
	Private MoveAdjustPoint As System.Drawing.Point ' 表示位置の移動幅
	Private ResizeAdjustPoint As System.Drawing.Point ' 表示サイズの移動幅
    Private HasResizeEvent As Boolean = False

	' 範囲選択関連
	Private StartRect As New Point

	''' <summary>
	''' _GraphMng and _GraphMng2 are two separate instances built with the form, so state held by
	''' one is not seen by the other.
	''' </summary>
	Private _GraphMng As New clsGraphManager

    Private _DrawInfo As clsGraphManager.GraphDrawInfo
    ''' <summary>
    ''' These arrays are declared without bounds and stay Nothing until assigned elsewhere, so any
    ''' indexing or UBound call must first confirm they have been filled.
    ''' </summary>
    Private _MeasData() As ControlDB.clsMeasSub.tMeasSub
    Private _GraphData() As clsGraphManager.GraphDrawData
    Private _GraphMng2 As New clsGraphManager
    Private _MeasMain() As ControlDB.clsMeasMain.tMeasMain
    Private _PatientData() As ControlDB.clsPatient.tPatient
    Private _AveData() As clsGraphManager.GraphDrawAveData
    Private _GraphStdVal As ControlDB.clsGraphStdVal.tGraphStdVal
    '' 基準線用配列
    Private BPLo() As Integer = New Integer() {0, 50, 100}
    Private BPHi() As Integer = New Integer() {150, 200, 300}
    Private PRLo() As Integer = New Integer() {0, 50, 100}
    Private PRHi() As Integer = New Integer() {150, 200, 300}
    Private DPLo() As Integer = New Integer() {0, 20, 30}
    Private DPHi() As Integer = New Integer() {20, 40, 60}
    Private DpTm() As Integer = New Integer() {12, 24, 48}

    ''' <summary>
    ''' Control arrays stay Nothing until filled, so loops over them must run only after they are
    ''' populated.
    ''' </summary>
    Private cmbSpan() As ComboBox
    Private chkSelectData() As CheckBox
    ' データ形式の基準値に戻すかどうか、そしてヒット用配列インデックス
	Private bBackToStdFlg As Boolean
    Private HitDataPoint As Integer
    ' 測定時間取得用ポイント変数
    Private pBefore As Point
    Private pAfter As Point
	' 分析モード（MeasMain.AnalyzeMode　０：全体のみ、１：部分区間あり）
	Private nAnalyzeMode As Integer
    Private sStartDate, sStartPart As String
    Private nPeriodPart, nPeriodAll As Integer

    ''' <summary>
    ''' The print helper and the two PictureBoxes are created when the form is constructed.
    ''' </summary>
    Private objPrint As New clsPrintOut
    Private picTmp1 As New PictureBox
    Private picTmp2 As New PictureBox

    Private iDataNoS As Integer
    Private bFirstDraw As Boolean

    '20041228 Added start
    Dim eRowSav As Integer
    Dim bDispSelSection As Boolean
    '20041228 Added end

#Region "Windows フォーム デザイナで生成されたコード "
    ''' <summary>
    ''' MyBase.New runs first, then field initializers such as _GraphMng, and only then
    ''' InitializeComponent, so those objects already exist when the controls are created.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing unless the designer code creates it, hence the check; disposing
        ' False means the call came from finalization, where managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own resources are released even when
        ' components was Nothing.
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls through Handles clauses; assigning a new
    ''' object to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents pnlUpper As System.Windows.Forms.Panel
    Friend WithEvents pnlControl As System.Windows.Forms.Panel
    Friend WithEvents pnlLower As System.Windows.Forms.Panel
    Friend WithEvents spltData As System.Windows.Forms.Splitter
    Friend WithEvents imgLstMain As System.Windows.Forms.ImageList
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents tlbMain As System.Windows.Forms.ToolBar
    Friend WithEvents picGraph As System.Windows.Forms.PictureBox
    Friend WithEvents picHitBar As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Nineteen toolbar buttons are declared in all, numbered 0 through 18 across this region.
    ''' </summary>
    Friend WithEvents tlbBtnGraph0 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents grpBoxGraph As System.Windows.Forms.GroupBox
    Friend WithEvents chkSYS As System.Windows.Forms.CheckBox
    Friend WithEvents chkDIA As System.Windows.Forms.CheckBox
    Friend WithEvents chkPulse As System.Windows.Forms.CheckBox
    Friend WithEvents chkMAP As System.Windows.Forms.CheckBox
    Friend WithEvents chkDP As System.Windows.Forms.CheckBox
    Friend WithEvents tlbBtnGraph3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents tlbBtnGraph5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph12 As System.Windows.Forms.ToolBarButton
    Friend WithEvents grpReject As System.Windows.Forms.GroupBox
    Friend WithEvents lblDIA As System.Windows.Forms.Label
    Friend WithEvents lblSys As System.Windows.Forms.Label
    Friend WithEvents grpAxis As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbY2H As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbY2L As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblY1L As System.Windows.Forms.Label
    Friend WithEvents cmbY1L As System.Windows.Forms.ComboBox
    Friend WithEvents cmbY1H As System.Windows.Forms.ComboBox
    Friend WithEvents lblX1L As System.Windows.Forms.Label
    Friend WithEvents chkException As System.Windows.Forms.CheckBox
    Friend WithEvents cmbX1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDP As System.Windows.Forms.Label
    Friend WithEvents lblPR As System.Windows.Forms.Label
    Friend WithEvents lblMap As System.Windows.Forms.Label
    Friend WithEvents tmrLookUp As System.Windows.Forms.Timer
    Friend WithEvents lblGraphVal As System.Windows.Forms.Label
    Friend WithEvents spltGraph As System.Windows.Forms.Splitter
    Friend WithEvents picGraphSub As System.Windows.Forms.PictureBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' Each FarPoint spread control is paired with its own SheetView field, which holds the rows
    ''' and cells of that grid.
    ''' </summary>
    Friend WithEvents vasMeas2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents vasMeas2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tmrKill As System.Windows.Forms.Timer
    Friend WithEvents spdAve As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spdAve_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tmrRefresh As System.Windows.Forms.Timer
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents tlbBtnGraph13 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph14 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph15 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph16 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph17 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph18 As System.Windows.Forms.ToolBarButton
#End Region
End Class
