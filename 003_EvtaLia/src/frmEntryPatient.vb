' Holds the shared state and control fields of a patient-entry form built as a multi-page tab
' wizard. The form has Previous, Next and Entry buttons, progress labels with check pictures,
' radio-button groups, text boxes for patient details, and a group tree with a context menu and a
' folder toolbar. The constructor creates every control through InitializeComponent, and Dispose
' releases the designer's component container. The Define region keeps state between events, such
' as the current and maximum page, a node being dragged and several mode flags, so handlers in the
' other parts of this partial class can share it.
Option Strict On
Option Explicit On

Imports FarPoint.Win.Spread
Imports ADODB
Imports System.Windows.Forms

Partial Public Class frmEntryPatient
	Inherits System.Windows.Forms.Form

#Region "Define"
#Region "Component"
    ' TabPage
    Dim TabPageManager As clsTabPageManager
#End Region

#Region "Other"
    ' Data
    Dim lnPageNo As Long
    ''' <summary>
    ''' Both page counters are Long, so comparing the current page with the maximum needs no
    ''' conversion under Option Strict.
    ''' </summary>
    Dim lnPageMax As Long

    Dim tndTemp As TreeNode	' Drag
    ''' <summary>
    ''' False until set, as with every Boolean field here, so any flag-dependent branch starts on
    ''' its default path.
    ''' </summary>
    Dim bRenFolder As Boolean
    ''' <summary>
    ''' Stored as a Long separate from the selection in cmbMeasMode, so the combo box and this value
    ''' can differ until code copies one into the other.
    ''' </summary>
    Dim lnMeasMode As Long
    Dim bFirst As Boolean
    ' 最終ページで「次へ」が2回目か（Trueで登録可）
    Dim bAdd As Boolean
#End Region
#End Region

    ''' <summary>
    ''' Container for designer-created components that are not child controls; it stays Nothing when
    ''' the designer adds none, which is why Dispose checks it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because every WithEvents
    ''' field below is Nothing until it is assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Managed components are released only when disposing is True, meaning Dispose was called from
    ''' code rather than by the finalizer.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base Form can release its window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Each control is declared WithEvents so that Handles clauses elsewhere in the partial class
    ''' bind to it; assigning a new instance to a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents picCheck2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblProgress2 As System.Windows.Forms.Label
    Friend WithEvents picCheck1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblProgress1 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tbcMain As System.Windows.Forms.TabControl
    Friend WithEvents tabPg1 As System.Windows.Forms.TabPage
    Friend WithEvents tabPg2 As System.Windows.Forms.TabPage
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents picCheck3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblFix10 As System.Windows.Forms.Label
    Friend WithEvents lblFix11 As System.Windows.Forms.Label
    Friend WithEvents lblFix7 As System.Windows.Forms.Label
    Friend WithEvents lblFix8 As System.Windows.Forms.Label
    Friend WithEvents lblFix9 As System.Windows.Forms.Label
    Friend WithEvents lblFix6 As System.Windows.Forms.Label
    Friend WithEvents lblFix12 As System.Windows.Forms.Label
    Friend WithEvents lblFix13 As System.Windows.Forms.Label
    Friend WithEvents rdBtn43 As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtn42 As System.Windows.Forms.RadioButton
    Friend WithEvents grpBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdBtn33 As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtn32 As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtn31 As System.Windows.Forms.RadioButton
    Friend WithEvents grpBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdBtn23 As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtn22 As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtn21 As System.Windows.Forms.RadioButton
    Friend WithEvents grpBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdBtn13 As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtn12 As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtn11 As System.Windows.Forms.RadioButton
    Friend WithEvents lblFix2 As System.Windows.Forms.Label
    Friend WithEvents txtKarte As System.Windows.Forms.TextBox
    Friend WithEvents txtMedicine As System.Windows.Forms.TextBox
    Friend WithEvents txtPhysician As System.Windows.Forms.TextBox
    Friend WithEvents txtInsurance As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents cmbSex As System.Windows.Forms.ComboBox
    Friend WithEvents btnEntry As System.Windows.Forms.Button
    Friend WithEvents imgLstTree As System.Windows.Forms.ImageList
    Friend WithEvents lblFix31 As System.Windows.Forms.Label
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents lblFix32 As System.Windows.Forms.Label
    Friend WithEvents txtName2 As System.Windows.Forms.TextBox
    Friend WithEvents grpBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rdBtn41 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Uses the older ContextMenu and MenuItem types instead of ContextMenuStrip, so handlers react
    ''' to MenuItem Click events.
    ''' </summary>
    Friend WithEvents ctxMnuGroup As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents trvGroup As System.Windows.Forms.TreeView
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents lblFix5 As System.Windows.Forms.Label
    Friend WithEvents lblFix99 As System.Windows.Forms.Label
    Friend WithEvents lblFolderName As System.Windows.Forms.Label
    Friend WithEvents lblInfo1 As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblProgress3 As System.Windows.Forms.Label
    Friend WithEvents txtWeight As System.Windows.Forms.TextBox
    Friend WithEvents tabPg3 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The ToolBar raises one ButtonClick event for all of its buttons, and a handler tells them
    ''' apart through the event's Button argument.
    ''' </summary>
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgLstTlbTree As System.Windows.Forms.ImageList
    Friend WithEvents cmbMeasMode As System.Windows.Forms.ComboBox
    Friend WithEvents cmbID As System.Windows.Forms.ComboBox
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbFolder As System.Windows.Forms.ToolBar
    Friend WithEvents lblFix1 As System.Windows.Forms.Label
    Friend WithEvents txtComment1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolBarButton0 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblFix4 As System.Windows.Forms.Label
    Friend WithEvents txtComment2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The birth date comes from a DateTimePicker, so it is always a valid date and needs no text
    ''' parsing.
    ''' </summary>
    Friend WithEvents dtpBirth As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblFolder As System.Windows.Forms.Label

End Class
