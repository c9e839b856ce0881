' Declares a form that draws trend graphs and shows a spread grid and a report viewer, built from
' designer-created controls. The constructor builds the base form before `InitializeComponent`
' adds the controls, and `Dispose` releases the component container before the base form. The
' private fields below the region hold patient, graph-data and drawing state shared across the
' class. `Option Strict Off` permits late binding and implicit narrowing conversions throughout.
Option Strict Off
Option Explicit On
Partial Public Class frmDspLongTrend
	Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

	Public Sub New()
		' The base `Form` must be constructed first, so that `InitializeComponent` has a live form
		' to add child controls to.
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call.

	End Sub

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' `disposing` is True only for an explicit `Dispose` call. On the finalizer path, other
		' managed objects may already be finalized, so they must not be touched.
		If disposing Then
			' `components` stays Nothing when the designer created no container, and calling
			' `Dispose` on it would then throw.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Runs on both paths, so the base form always releases its own resources.
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' `WithEvents` lets `Handles` clauses bind to these controls' events. `Friend` makes them
	''' reachable from anywhere in the same assembly.
	''' </summary>
	Friend WithEvents pnlUpper As System.Windows.Forms.Panel
	Friend WithEvents pnlControl As System.Windows.Forms.Panel
	Friend WithEvents pnlLower As System.Windows.Forms.Panel
	Friend WithEvents spltData As System.Windows.Forms.Splitter
	Friend WithEvents imgLstMain As System.Windows.Forms.ImageList
	Friend WithEvents pnlMain As System.Windows.Forms.Panel
	Friend WithEvents tlbMain As System.Windows.Forms.ToolBar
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
	Friend WithEvents tlbBtnGraph13 As System.Windows.Forms.ToolBarButton
	Friend WithEvents tlbBtnGraph14 As System.Windows.Forms.ToolBarButton
	Friend WithEvents tlbBtnGraph15 As System.Windows.Forms.ToolBarButton
	Friend WithEvents tlbBtnGraph16 As System.Windows.Forms.ToolBarButton
	Friend WithEvents tlbBtnGraph17 As System.Windows.Forms.ToolBarButton
	Friend WithEvents tlbBtnGraph18 As System.Windows.Forms.ToolBarButton
	Friend WithEvents grpReject As System.Windows.Forms.GroupBox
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
	Friend WithEvents tmrLookUp As System.Windows.Forms.Timer
	Friend WithEvents lblGraphVal As System.Windows.Forms.Label
	Friend WithEvents spltGraph As System.Windows.Forms.Splitter
	Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Friend WithEvents vasMeas2 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents vasMeas2_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents picGraph As System.Windows.Forms.PictureBox
	Friend WithEvents btnReset As System.Windows.Forms.Button
	Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
	Friend WithEvents tmrKill As System.Windows.Forms.Timer
	Friend WithEvents tmrRefresh As System.Windows.Forms.Timer
	Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
#End Region

	Private lPatientID As Long
	Private sPatientName As String
	''' <summary>
	''' Arrays declared without bounds stay Nothing until they are assigned or resized with `ReDim`,
	''' so code must not index them before then.
	''' </summary>
	Private sDataID() As String
	Private _RiseTime As String
	Private _BedTime As String
	Private tGraphData() As GraphData
	Private tPatient() As ControlDB.clsPatient.tPatient
	Private tGraphStdVal As ControlDB.clsGraphStdVal.tGraphStdVal
	Private tDrawData() As GraphDrawData
	Private tDrawDataB As GraphDrawData
	Private tDrawDataA As GraphDrawData
	Private tMeasM() As ControlDB.clsMeasMain.tMeasMain
	Private cmbSpan() As System.Windows.Forms.ComboBox
	Private chkDspSel() As System.Windows.Forms.CheckBox
	''' <summary>
	''' An unassigned `Date` field holds `Date.MinValue`. `Boolean` and `Integer` fields below start
	''' as False and 0.
	''' </summary>
	Private StartDate As Date
	Private EndDDate As Date
	Private bBackToStdFlg As Boolean
	Private pBefore As System.Drawing.Point
	Private pAfter As System.Drawing.Point
	''' <summary>
	''' These four arrays each hold three entries, so any index into them must be 0 to 2. At every
	''' index the `Lo` value is below the matching `Hi` value, e.g. `BPLo(1)` 50 and `BPHi(1)` 200.
	''' </summary>
	Private BPLo() As Integer = {0, 50, 100}
	Private BPHi() As Integer = {150, 200, 300}
	Private DPLo() As Integer = {0, 20, 30}
	Private DPHi() As Integer = {20, 40, 60}
	''' <summary>
	''' Seven entries, so valid indices run 0 to 6.
	''' </summary>
	Private DpTm() As Integer = {24, 48, 7, 35, 6, 6, 12}
	''' <summary>
	''' In VB the bound is the upper index, so this creates five elements, indices 0 to 4, all
	''' starting at 0.
	''' </summary>
	Private iSelectSpan(4) As Integer
	Private Const Margin As Integer = 40
	Private bmpCanvas As System.Drawing.Bitmap
	''' <summary>
	''' Field initialisers run inside the constructor after `MyBase.New()` and before
	''' `InitializeComponent`, so these objects exist before any designer control does.
	''' </summary>
	Private objPrint As clsPrintOut = New clsPrintOut
	''' <summary>
	''' Created in code rather than by the designer, so they are not held in `components`.
	''' </summary>
	Private picTmp1 As System.Windows.Forms.PictureBox = New System.Windows.Forms.PictureBox
	Private picTmp2 As System.Windows.Forms.PictureBox = New System.Windows.Forms.PictureBox
	Private nX As Integer
	Private nY As Integer
	Private picW As Integer
	Private picH As Integer
	Private eRowSav As Integer
	Private bDispSelSection As Boolean

End Class
