' Declares a Windows Forms window built from a tab control with four tab pages, each holding a
' FarPoint spreadsheet grid, plus print and close buttons, a print dialog and a print document.
' Beside these designer controls it holds form-level state shared across the class: a patient ID,
' arrays of patient, measurement, graph and hospital records, calculation slots, and several
' integer and flag fields.
Option Explicit On
Option Strict On

Imports ControlDB
Imports CommABPM

Partial Public Class frmSummary
    Inherits System.Windows.Forms.Form

#Region " Windows Form デザイナで生成されたコード "

    ''' <summary>
    ''' The base constructor runs first, so the controls created by InitializeComponent attach to a
    ''' fully built form.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    'Form は、dispose されているリストをクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from the finalizer, but the
        ' base class is told in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and reassigning a field moves those
    ''' handlers to the new object.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents vspSummary1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents vspSummary1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents vspSummary2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents vspSummary2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintSummary As System.Drawing.Printing.PrintDocument
    Friend WithEvents vspSummary3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents vspSummary3_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents vspSummary4 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents vspSummary4_Sheet1 As FarPoint.Win.Spread.SheetView
#End Region

    Private Const NGDATA As Integer = -99999

    ''' <summary>
    ''' An upper bound of 3 gives four elements, indexes 0 to 3.
    ''' </summary>
    Private tCalcData(3) As typCalcData

    Private TabPageManager As clsTabPageManager

    Private _PatientID As String
    ''' <summary>
    ''' Arrays declared without bounds stay Nothing until assigned.
    ''' </summary>
    Private _DataID() As String
    Private _RiseTime As String = ""
    Private _BedTime As String = ""
    Private tDataP() As clsPatient.tPatient
    Private tDataM() As clsMeasMain.tMeasMain
    Private tDataSA() As clsMeasSub.tMeasSub
    Private tDataSP() As clsMeasSub.tMeasSub
    Private tDataS() As clsMeasSub.tMeasSub
    Private tDataSW() As clsMeasSub.tMeasSub
    Private tDataSS() As clsMeasSub.tMeasSub
    Private tDataG As clsGraphStdVal.tGraphStdVal
    Private tHospital() As clsHospital.tHospital

    Private bActGo As Boolean
    Private x As Integer
    Private y As Integer
    Private iPageNo As Integer
    Private iPageMax As Integer

    ''' <summary>
    ''' Four flags, indexes 0 to 3, all starting False.
    ''' </summary>
    Private bPrinted() As Boolean = {False, False, False, False}
End Class
