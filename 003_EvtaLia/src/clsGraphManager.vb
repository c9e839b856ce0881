' Builds graph images for a PictureBox across several draw modes: trend, average trend,
' correlation, histograms, circadian rhythm, HBI analysis and print trend. Callers first hand over
' the mode and data through the write-only properties. GraphDraw_Init then makes a blank white
' bitmap the size of the box, sets the margins for the mode and runs the matching Init_ routine.
' GraphDraw_Data afterwards runs the matching DataGraph_ routine and shows bmpCanvas, which Init
' created, so Init is expected to run first. Both steps branch on _GraphDrawInfo.DrawMode, so
' GraphInfo has to be set before either call.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class clsGraphManager
	
    '************************************************************************
    '　処理内容：各種プロパティーへアクセスするための変数
    '************************************************************************
    Private _sStartDate As String
    ''' <summary>
    ''' Copied from nAnalizeHourA on every GraphDraw_Init call, together with _sStartDate, before
    ''' the zero-size check, so it is updated even when no drawing happens.
    ''' </summary>
    Private _nPerioadA As Integer

    ''' <summary>
    ''' Margins are set per mode only inside GraphDraw_Init; Preview and unlisted modes keep
    ''' whatever values the previous call left.
    ''' </summary>
    Private Margin_Left As Integer       'グラフの左余白
    Private Margin_Right As Integer      'グラフの右余白
    Private Margin_Top As Integer        'グラフの上余白
    Private Margin_Bottom As Integer     'グラフの下余白

    '----------------------
    '　グラフ描画の基本情報
    '----------------------
    Private _GraphDrawInfo As GraphDrawInfo

    '------------------
    '　グラフ描画用データ
    '------------------
    Private _MeasureResult() As GraphDrawData

    '---------------------
    '　患者データテーブル
    '---------------------
    Private _PatientData() As ControlDB.clsPatient.tPatient

    '-------------------
    '　トレンド平均グラフ用データ
    '-------------------
    Private _GraphAveData() As GraphDrawAveData

    '----------------
    '　プロパティー設定
    '----------------
    Friend WriteOnly Property GraphInfo() As GraphDrawInfo
        Set(ByVal Value As GraphDrawInfo)
            _GraphDrawInfo = Value
        End Set
    End Property

    ''' <summary>
    ''' GraphDraw_Data overwrites this array in every mode except AveTrend, so only in AveTrend does
    ''' the value set here survive a data call.
    ''' </summary>
    Friend WriteOnly Property GaraphDrawData() As GraphDrawData()
        Set(ByVal Value As GraphDrawData())
            _MeasureResult = Value
        End Set
    End Property
    Friend WriteOnly Property Patient() As ControlDB.clsPatient.tPatient()
        Set(ByVal Value As ControlDB.clsPatient.tPatient())
            _PatientData = Value
        End Set
    End Property
    ''' <summary>
    ''' Clearing first and then assigning gives the same result as a plain assignment: the field
    ''' ends up holding the caller's array.
    ''' </summary>
    Friend WriteOnly Property GrAveData() As GraphDrawAveData()
        Set(ByVal Value As GraphDrawAveData())
            _GraphAveData = Nothing
            _GraphAveData = Value
        End Set
    End Property

	'---------------
	'　グラフのデータをクリア
	'---------------
    Friend Sub GraphDraw_Init(ByVal picObj As System.Windows.Forms.PictureBox, Optional ByVal sStartDate As String = "" _
                              , Optional ByVal sAnalizeSta As String = "" _
                              , Optional ByVal nAnalizeHourA As Integer = 0 _
                              , Optional ByVal nAnalizeHourP As Integer = 0 _
                              , Optional ByVal sRiseTime As String = "" _
                              , Optional ByVal sBedTime As String = "" _
                              , Optional ByVal sSt As String = "" _
                              , Optional ByVal bHBI As Boolean = False _
                              , Optional ByVal bDP As Boolean = False _
                              , Optional ByVal bAppInsurance As Boolean = False _
                              , Optional ByVal sPartSta As String = "" _
                              , Optional ByVal sPartEnd As String = "" _
                              , Optional ByVal bRjtOneHour As Boolean = False _
                              , Optional ByVal s24Start As String = "" _
                              , Optional ByVal s24End As String = "" _
                              , Optional ByVal sRealStart As String = "" _
                              )

        Dim w As Integer
        Dim h As Integer

		Try
            w = picObj.Size.Width
            h = picObj.Size.Height
		    _sStartDate = sStartDate
		    _nPerioadA = nAnalizeHourA
		    ' The Bitmap constructor rejects a zero width or height, for example when the box is
		    ' collapsed, so the call returns early and the previous canvas stays in place.
		    If w = 0 Or h = 0 Then Exit Sub
		    ' The old Graphics is released before its bitmap, because it draws onto that bitmap.
		    If gr IsNot Nothing Then gr.Dispose()
		    If bmpCanvas IsNot Nothing Then
			    ' The image is detached before the bitmap is disposed so the PictureBox never
			    ' tries to paint a disposed image.
			    If picObj.Image Is bmpCanvas Then picObj.Image = Nothing
			    bmpCanvas.Dispose()
		    End If
		    ' A new canvas is made on every call at the box's current size, so a resized box needs
		    ' GraphDraw_Init again before its graph fits.
		    bmpCanvas = New Bitmap(w, h)
            gr = Graphics.FromImage(bmpCanvas)

		    gr.Clear(Color.White)

		    ' The margins cut into the drawing area; for example, Correlation uses 80 left and 80
		    ' right, so a 640-pixel-wide box leaves 640 - 160 = 480 pixels of plot width.
		    Select Case _GraphDrawInfo.DrawMode

			    Case GraphDrawMode.Preview
			    Case GraphDrawMode.Trend
				    Margin_Top = 40
				    Margin_Bottom = 40
				    Margin_Left = 40
				    Margin_Right = 40
				    Init_Trend(picObj.Size.Width, picObj.Size.Height, sStartDate, sAnalizeSta, nAnalizeHourA, nAnalizeHourP, sRiseTime, sBedTime, sSt)
			    Case GraphDrawMode.AveTrend
				    Margin_Top = 40
				    Margin_Bottom = 50
				    Margin_Left = 40
				    Margin_Right = 40
				    Init_AveTrend(picObj.Size.Width, picObj.Size.Height, sRiseTime, sBedTime)

			    Case GraphDrawMode.Correlation
				    Margin_Top = 30
				    Margin_Bottom = 60
				    Margin_Left = 80
				    Margin_Right = 80
				    Init_Correlation(picObj.Size.Width, picObj.Size.Height)
			    Case GraphDrawMode.HistGrams
				    Margin_Top = 30
				    Margin_Bottom = 40
				    Margin_Left = 40
				    Margin_Right = 20
				    Init_Histgrams(picObj.Size.Width, picObj.Size.Height)

			    Case GraphDrawMode.CircadianRhythm
				    Margin_Top = 40
				    Margin_Bottom = 160
				    Margin_Left = 40
				    Margin_Right = 10
				    Init_Circadian(picObj.Size.Width, picObj.Size.Height, sRiseTime, sBedTime)
			    Case GraphDrawMode.HBIAnalysis
				    Margin_Top = 40
				    Margin_Bottom = 40
				    Margin_Left = 40
				    Margin_Right = 150
				    Init_HBI(picObj.Size.Width, picObj.Size.Height, sRiseTime, sBedTime)
			    Case GraphDrawMode.PrintTrend
				    Margin_Top = 40
				    Margin_Bottom = 20
				    Margin_Left = 40
				    Margin_Right = 75
				    Init_PrintTrend(picObj.Size.Width, picObj.Size.Height, sRiseTime, sBedTime, bHBI, bDP, sStartDate, sAnalizeSta, nAnalizeHourA, nAnalizeHourP, bAppInsurance, sPartSta, sPartEnd, bRjtOneHour, s24Start, s24End)
			    Case Else
		    End Select
		    ' Assigning the canvas and calling Refresh makes the box repaint at once instead of
		    ' waiting for the next paint message.
		    picObj.Image = bmpCanvas
            picObj.Refresh()
        Catch ex As Exception
		    ' All errors from drawing are caught here and shown as a critical message box whose
		    ' caption comes from resource key "C4"; the caller is not told of the failure.
		    MsgBox("clsGraphManager:GraphDraw_Init:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        End Try

	End Sub

	'-----------------
	'　グラフのデータをセット
	'------------------
	Friend Sub GraphDraw_Data(ByVal picObj As System.Windows.Forms.PictureBox _
							  , Optional ByVal tblMeasureResult() As GraphDrawData = Nothing _
							  , Optional ByVal nAnalyzeMode As Integer = 0 _
							  , Optional ByVal sStartAll As String = "" _
							  , Optional ByVal sStartPart As String = "" _
							  , Optional ByVal nPeriodA As Integer = 0 _
							  , Optional ByVal nPeriodP As Integer = 0 _
							  , Optional ByVal sRiseTime As String = "" _
							  , Optional ByVal sBedTime As String = "" _
							  , Optional ByVal bDP As Boolean = False _
							 )
		Try
		    ' AveTrend draws from _GraphAveData, set through GrAveData, so tblMeasureResult is
		    ' ignored in that mode and any earlier measurement array is kept.
		    If _GraphDrawInfo.DrawMode <> GraphDrawMode.AveTrend Then
			    _MeasureResult = Nothing
			    _MeasureResult = tblMeasureResult
		    End If

		    Select Case _GraphDrawInfo.DrawMode

			    Case GraphDrawMode.Preview
			    Case GraphDrawMode.Trend
				    DataGraph_Trend(picObj.Size.Width, picObj.Size.Height, sStartAll, nPeriodA)

			    Case GraphDrawMode.AveTrend
				    DataGraph_AveTrend(picObj.Size.Width, picObj.Size.Height)

			    Case GraphDrawMode.Correlation
				    ' An nAnalyzeMode of 0 selects the whole-period start and nPeriodA; any other
				    ' value selects sStartPart and nPeriodP, so mode 1 with a period P of 12
				    ' passes 12. IIf evaluates both branches and returns Object, which Option
				    ' Strict Off converts implicitly.
				    DataGraph_Correlation(picObj.Size.Width, picObj.Size.Height, nAnalyzeMode, IIf(nAnalyzeMode = 0, sStartAll, sStartPart), IIf(nAnalyzeMode = 0, nPeriodA, nPeriodP))
			    Case GraphDrawMode.HistGrams
				    ' Histograms receive both the whole-period and the partial-period values and
				    ' pick between them by nAnalyzeMode themselves.
				    DataGraph_Histgrams(picObj.Size.Width, picObj.Size.Height, nAnalyzeMode, sStartAll, sStartPart, nPeriodA, nPeriodP)
			    Case GraphDrawMode.CircadianRhythm
				    DataGraph_Circadian(picObj.Size.Width, picObj.Size.Height, sStartAll, nPeriodA)
			    Case GraphDrawMode.HBIAnalysis
				    DataGraph_HBI(picObj.Size.Width, picObj.Size.Height, sStartAll, nPeriodA, sRiseTime, sBedTime)
			    Case GraphDrawMode.PrintTrend
				    DataGraph_PrintTrend(picObj.Size.Width, picObj.Size.Height, sStartAll, nPeriodA, bDP)
			    Case Else
		    End Select

		    picObj.Image = bmpCanvas
            picObj.Refresh()
        Catch ex As Exception
		    MsgBox("clsGraphManager:GraphDraw_Data:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        End Try

	End Sub


#Region "Private変数"
	'描画先となる picObj
	'実際の描画は、このBitmapに対するグラフィックオブジェクトに対して行われる
	Private bmpCanvas As System.Drawing.Bitmap
	''' <summary>
	''' Every drawing routine draws through this object onto bmpCanvas; it is recreated along with
	''' the bitmap on each GraphDraw_Init.
	''' </summary>
	Private gr As Graphics

	'N, Conf, t95
	Private N3() As Integer = {1, 2, 3, 4, 5, _
								6, 7, 8, 9, 10, _
								20, 30, 40, 60, 120, _
								1000}	'数列 N デフォルトで与えられるデータ
	''' <summary>
	''' Parallel to N3 by index, so both arrays must keep 16 entries. The values match the one-sided
	''' 95% Student t points for the degrees of freedom in N3, for example index 0 (1) gives 6.314
	''' and index 15 (1000) gives 1.645, the normal-distribution limit.
	''' </summary>
	Private fTTAB() As Single = {6.314, 2.92, 2.353, 2.132, 2.015, _
								 1.943, 1.895, 1.86, 1.833, 1.812, _
								 1.725, 1.697, 1.684, 1.671, 1.658, _
								 1.645}	'N行t95 trendの1本線を描く場合等に使用

	''' <summary>
	''' Also indexed like N3. The values match the upper 5% F points for 2 numerator degrees of
	''' freedom with N3 as denominator degrees, for example 2 gives 19 and 1000 gives 3.
	''' </summary>
	Private fFTAB() As Single = {200, 19, 9.55, 6.94, 5.79, _
								 5.14, 4.74, 4.46, 4.26, 4.1, _
								 3.49, 3.32, 3.23, 3.15, 3.07, _
								 3}	'N行f 相関係数を求める為

#End Region
End Class
