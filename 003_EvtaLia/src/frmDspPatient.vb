' Holds the state and the designer-declared controls of a form that shows patient and measurement
' records, a tree, graph toolbar buttons and three FarPoint spreadsheet grids. The fields hold
' graph drawing data, record arrays, three-entry integer tables, tree node references and flags,
' and all of them start at their type defaults or at their initializers. The constructor builds
' the controls through InitializeComponent, and Dispose releases the designer's component
' container before disposing the base form.
Option Strict Off
Option Explicit On 

Imports ControlDB
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Threading
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmDspPatient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created by its field initializer, which runs right after MyBase.New and before
    ''' InitializeComponent, so it already exists when the controls are built.
    ''' </summary>
    Private _GraphMng As New clsGraphManager

    ''' <summary>
    ''' Not initialized here, so it holds the default value of its type until it is assigned.
    ''' </summary>
    Private _DrawInfo As clsGraphManager.GraphDrawInfo
    ''' <summary>
    ''' Both arrays are Nothing until assigned, so any code that indexes them or reads their bounds
    ''' first needs a filled array.
    ''' </summary>
    Private _MeasData() As clsMeasSub.tMeasSub
    Private _GraphData() As clsGraphManager.GraphDrawData

    ''' <summary>
    ''' Also Nothing until filled, so an empty result and an unloaded state look the same unless the
    ''' array is checked for Nothing.
    ''' </summary>
    Private tDataP() As clsPatient.tPatient
    Private tDataMeasOne() As clsMeasMain.tMeasMain

    ''' <summary>
    ''' BPLo and BPHi are parallel three-entry tables, so an index must stay within 0 to 2; at index
    ''' 1, BPLo gives 50 and BPHi gives 200.
    ''' </summary>
    Private BPLo() As Integer = New Integer() {0, 50, 100}
    Private BPHi() As Integer = New Integer() {150, 200, 300}
    ''' <summary>
    ''' Same values as the BP pair, but a separate array, so changing one pair does not affect the
    ''' other.
    ''' </summary>
    Private PRLo() As Integer = New Integer() {0, 50, 100}
    Private PRHi() As Integer = New Integer() {150, 200, 300}
    ''' <summary>
    ''' Unlike the other pairs, DPHi(0) is 20, which equals DPLo(1), and DPHi(2) is 60 while DPLo(2)
    ''' is 30.
    ''' </summary>
    Private DPLo() As Integer = New Integer() {0, 20, 30}
    Private DPHi() As Integer = New Integer() {20, 40, 60}
    ''' <summary>
    ''' Each entry doubles the one before it: 12, 24, 48.
    ''' </summary>
    Private DpTm() As Integer = New Integer() {12, 24, 48}

    ''' <summary>
    ''' Both node fields stay Nothing until a node is assigned, so code that reads them has to allow
    ''' for Nothing.
    ''' </summary>
    Private tndTemp As TreeNode
    Private tndSav As TreeNode

    ''' <summary>
    ''' Defaults to False, and sFolderLabel defaults to Nothing, not an empty string.
    ''' </summary>
    Private bRenFolder As Boolean
    Private sFolderLabel As String


    ''' <summary>
    ''' cntrolErr starts as Nothing, and nTabError and nSaveRow start at 0, which is also a valid
    ''' index, so 0 cannot mean "unset" on its own.
    ''' </summary>
    Private cntrolErr As System.Windows.Forms.Control
    Private nTabError As Integer
    Private nSaveRow As Integer
    Private sHomeSt As String


    ''' <summary>
    ''' Defaults to False, with nTreeAction at 0.
    ''' </summary>
    Private bTreeAction As Boolean
    Private nTreeAction As Integer

    ''' <summary>
    ''' Defaults to False until it is set.
    ''' </summary>
    Private bActAfterSetTime As Boolean

    ''' <summary>
    ''' Both strings start as Nothing.
    ''' </summary>
    Private sSetRise As String
    Private sSetSleep As String


#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' The base form is built first, then the field initializers run, then InitializeComponent
    ''' creates the controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub
    
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True; on the finalizer path
        ' (False) the container is skipped.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Called on both paths so that the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in this class can attach to their events.
    ''' </summary>
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents sptLeft As System.Windows.Forms.Splitter
    Friend WithEvents sptUpCenter As System.Windows.Forms.Splitter
    Friend WithEvents pnlUpLeft As System.Windows.Forms.Panel
    Friend WithEvents sptCenter As System.Windows.Forms.Splitter
    Friend WithEvents tlbTree As System.Windows.Forms.ToolBar
    Friend WithEvents tlbMeasData As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents pnlMainUp As System.Windows.Forms.Panel
    Friend WithEvents tabPatient As System.Windows.Forms.TabControl
    Friend WithEvents tabPageMeas As System.Windows.Forms.TabPage
    Friend WithEvents pnlUpRight As System.Windows.Forms.Panel
    Friend WithEvents imgLstGraph As System.Windows.Forms.ImageList
    Friend WithEvents imgLstTree As System.Windows.Forms.ImageList
    Friend WithEvents tlbPatient As System.Windows.Forms.ToolBar
    Friend WithEvents tlbBtnTree0 As System.Windows.Forms.ToolBarButton
    Friend WithEvents cmbWpHH As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSpHH As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWpMM As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSpMM As System.Windows.Forms.ComboBox
    Friend WithEvents tlbBtnGraph17 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph16 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph15 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph14 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph13 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblFix109 As System.Windows.Forms.Label
    Friend WithEvents lblFix103 As System.Windows.Forms.Label
    Friend WithEvents lblFix101 As System.Windows.Forms.Label
    Friend WithEvents pnlMainDown As System.Windows.Forms.Panel
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents tmrKick As System.Windows.Forms.Timer
    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents tabPagePatient1 As System.Windows.Forms.TabPage
    Friend WithEvents tabPagePatient2 As System.Windows.Forms.TabPage
    Friend WithEvents txtComment2 As System.Windows.Forms.TextBox
    Friend WithEvents txtComment1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbID As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMeasMode As System.Windows.Forms.ComboBox
    Friend WithEvents txtMedicine As System.Windows.Forms.TextBox
    Friend WithEvents txtDoctor As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each FpSpread grid is paired with a separate SheetView field that holds its first sheet.
    ''' </summary>
    Friend WithEvents vasPatient As FarPoint.Win.Spread.FpSpread
    Friend WithEvents vasPatient_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblFix106 As System.Windows.Forms.Label
    Friend WithEvents tlbBtnGraph12 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblFix105 As System.Windows.Forms.Label
    Friend WithEvents lblFix108 As System.Windows.Forms.Label
    Friend WithEvents tlbBtnGraph11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblFix107 As System.Windows.Forms.Label
    Friend WithEvents tlbBtnGraph6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblFix201 As System.Windows.Forms.Label
    Friend WithEvents tlbBtnGraph5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblFix202 As System.Windows.Forms.Label
    Friend WithEvents lblFix205 As System.Windows.Forms.Label
    Friend WithEvents lblFix207 As System.Windows.Forms.Label
    Friend WithEvents lblFix206 As System.Windows.Forms.Label
    Friend WithEvents tlbBtnGraph4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblFix203 As System.Windows.Forms.Label
    Friend WithEvents tlbBtnGraph3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblFix204 As System.Windows.Forms.Label
    Friend WithEvents lblFix301 As System.Windows.Forms.Label
    Friend WithEvents lblFix302 As System.Windows.Forms.Label
    Friend WithEvents tlbBtnGraph2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGraph1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblFix304 As System.Windows.Forms.Label
    Friend WithEvents vasMeas_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblFix303 As System.Windows.Forms.Label
    Friend WithEvents vasMeas As FarPoint.Win.Spread.FpSpread
    Friend WithEvents cmbSex As System.Windows.Forms.ComboBox
    Friend WithEvents vasHistory_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents vasHistory As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lblPatientID As System.Windows.Forms.Label
    Friend WithEvents lblMeasID As System.Windows.Forms.Label
#End Region

End Class
