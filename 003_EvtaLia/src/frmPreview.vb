Option Strict Off
Option Explicit On

Imports ControlDB

''' <summary>
''' Holds the print parameters handed in through the write-only properties, builds a print document
''' from them with clsPrintOut and pages through it in ppcPreview, with nMaxPage bounding the
''' navigation buttons.
''' </summary>
Public Class frmPreview

    Private _PatientID As String = ""
    ''' <summary>
    ''' Passed to clsPrintOut as the same array reference; it stays Nothing if DataID is never set.
    ''' </summary>
    Private _DataID() As String
    Private _RiseTime As String = ""
    Private _BedTime As String = ""
    Private _StartDate As String = ""
    Private _StartPart As String = ""
    Private _PeriodAll As Integer = 0
    Private _PeriodPart As Integer = 0

    ' 作成済みのページ数（clsPrintOut の PrintPage から SetMaxPage で知らされる）
    Private nMaxPage As Integer = 1

    ''' <summary>
    ''' Replaced by a new instance on each PrintPreview call.
    ''' </summary>
    Private objPrint As clsPrintOut

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Every setter only stores into a field, so all of them must be set before PrintPreview, which
    ''' reads the fields.
    ''' </summary>
    Public WriteOnly Property SetPatientID() As String
        Set(ByVal Value As String)
            _PatientID = Value
        End Set
    End Property

    Public WriteOnly Property DataID() As String()
        Set(ByVal Value As String())
            _DataID = Value
        End Set
    End Property

    Public WriteOnly Property SetRise() As String
        Set(ByVal Value As String)
            _RiseTime = Value
        End Set
    End Property

    Public WriteOnly Property SetBed() As String
        Set(ByVal Value As String)
            _BedTime = Value
        End Set
    End Property

    ''' <summary>
    ''' Text as frmSetPrint keeps it, made by ChgDateFormatToString with the current sLang and sArea.
    ''' </summary>
    Public WriteOnly Property StartDate() As String
        Set(ByVal Value As String)
            _StartDate = Value
        End Set
    End Property

    Public WriteOnly Property StartPart() As String
        Set(ByVal Value As String)
            _StartPart = Value
        End Set
    End Property

    Public WriteOnly Property PeriodAll() As Integer
        Set(ByVal Value As Integer)
            _PeriodAll = Value
        End Set
    End Property

    Public WriteOnly Property PeriodPart() As Integer
        Set(ByVal Value As Integer)
            _PeriodPart = Value
        End Set
    End Property

    '********************************************************************************
    'Process   : 印刷プレビューの表示
    'Arguments : mini : True = Miniレポート / False = レポート
    'Return    : なし
    '********************************************************************************
    Public Sub PrintPreview(ByVal mini As Boolean)

        ' The page count left here by the preview call becomes nMaxPage.
        Dim nPageQty As Integer
        Dim docPrint As System.Drawing.Printing.PrintDocument
        Dim tGraphStdVal As clsGraphStdVal.tGraphStdVal
        Dim lngCnt As Long
        Dim strErrMsg As String

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        objPrint = New clsPrintOut
        ' Only the mini report needs the stored graph ranges, so GraphStdVal is read only on this
        ' branch.
        If mini = True Then
            ' The ranges are the print settings frmSetPrint has just saved, passed as the
            ' 1-based positions MiniReport_Print is given.
            If objDB.GraphStdVal.GetData(tGraphStdVal, lngCnt, strErrMsg) = False Then
                MsgBox(strErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            docPrint = objPrint.MiniReport_PreView(nPageQty, _PatientID, _RiseTime, _BedTime, _DataID, _
                                                   tGraphStdVal.PrBpPulLo + 1, _
                                                   tGraphStdVal.PrBpPulHi + 1, _
                                                   tGraphStdVal.PrDPLo + 1, _
                                                   tGraphStdVal.PrDPHi + 1, _
                                                   tGraphStdVal.PrTmHi + 1, _
                                                   _StartDate, _StartPart, _PeriodPart, _PeriodAll)
        Else
            ' The full report takes no graph ranges.
            docPrint = objPrint.Report_PreView(nPageQty, _PatientID, _RiseTime, _BedTime, _DataID, _
                                               _StartDate, _StartPart, _PeriodPart, _PeriodAll)
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' Nothing means the data could not be read, and clsPrintOut has said why where it could.
        If docPrint Is Nothing Then
            Me.Close()
            Exit Sub
        End If

        ' StartPage is reset so a repeated call starts again at the first page; DspPage then
        ' refreshes the label and buttons.
        nMaxPage = nPageQty
        ppcPreview.StartPage = 0
        ppcPreview.Document = docPrint
        DspPage()

    End Sub

    '********************************************************************************
    'Process   : 作成済みページ数の設定（clsPrintOut の PrintPage から）
    '********************************************************************************
    Public Sub SetMaxPage(ByVal nPage As Integer)
        ' A count of zero or less is ignored so nMaxPage never drops below one this way, but
        ' DspPage still runs to refresh the display.
        If nPage > 0 Then nMaxPage = nPage
        DspPage()
    End Sub

    Private Sub DspPage()
        ' StartPage is 0-based, so StartPage 2 with nMaxPage 5 shows "3 / 5".
        lblPage.Text = (ppcPreview.StartPage + 1).ToString & " / " & nMaxPage.ToString
        btnPrev.Enabled = (ppcPreview.StartPage > 0)
        ' On the last page, StartPage 4 with nMaxPage 5 gives 4 < 4, which is False, so Next is
        ' disabled.
        btnNext.Enabled = (ppcPreview.StartPage < nMaxPage - 1)
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        ' The guard keeps StartPage from going below 0 even if the click arrives while Prev should
        ' be disabled.
        If ppcPreview.StartPage > 0 Then ppcPreview.StartPage = ppcPreview.StartPage - 1
        DspPage()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' Bounded by nMaxPage - 1 so paging cannot pass the last page that is known to have been
        ' made.
        If ppcPreview.StartPage < nMaxPage - 1 Then ppcPreview.StartPage = ppcPreview.StartPage + 1
        DspPage()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmPreview_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Clearing the shared reference lets the next preview create a fresh form instead of
        ' reusing a closed one.
        fmPreview = Nothing
    End Sub

End Class
