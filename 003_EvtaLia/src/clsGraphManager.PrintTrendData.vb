' Draws a printer trend graph onto the graphics object gr from the _MeasureResult records whose
' times fall in a window starting at a given date. The upper half of the height holds the SYS, DIA
' and MAP lines and the PR dots, scaled by the Y1 limits. The lower half can hold the DP line,
' scaled by the Y2 limits. The structures and the enum below carry the axis ranges and the
' per-record values that the drawing reads.
Option Strict Off
Option Explicit On 
Partial Public Class clsGraphManager
	
	
	
	
	Public Sub DataGraph_PrintTrend(ByVal iX As Integer, ByVal iY As Integer, Optional ByVal sStartDate As String = "", Optional ByVal nPeriodA As Integer = 0, Optional ByVal bDP As Boolean = False)
		'******************************************************************************************
		'処理概要：　計測データをトレンドで表示する　　　●Printer用トレンドグラフにする
		'引数　　：　iX => X軸の長さ
		'        ：　iY => Y軸の長さ
		'        ：　sStartDate => 表示開始日
		'        ：　nPeriodA => 表示期間
		'戻り値　：　なし
		'******************************************************************************************
		Dim g, Time_Min, Start_Date, Date_Buff As Date
		Dim Color_SYS As New Pen(Drawing.Color.Blue, 0.5)
		Dim Y1_SYS, Y1_DIA, Y1_MAP, Y1_PR, Y2_DP As Integer
		Dim Y1_SYS_Buff, Y1_DIA_Buff, Y1_MAP_Buff, Y1_PR_Buff, Y2_DP_Buff As Integer
		Dim X_Scalable, Y_Scalable, X_Origin, Y_Origin As Integer
		Dim X_Data, X_Data_Buff As Integer
		Dim X_Time As Long
		Dim X_Scale, Y_Scale, Y_Border As Integer
		Dim MeasCount, i As Integer
		
		Try 
			' Y_Scale is half the height, so Y_Border sits one half-height below the upper origin
			' and puts the DP baseline in the lower half.
			Y_Scale = Fix(iY / 2)
			
			X_Scalable = iX - (Margin_Left + Margin_Right)
			Y_Scalable = Fix(iY / 2) - (Margin_Top + Margin_Bottom)
			X_Origin = Margin_Left
			Y_Origin = Margin_Top + Y_Scalable
			Y_Border = Margin_Top + Y_Scalable + Y_Scale
			'computing start time of graph
			Start_Date = ChgDateFormatToDate(sStartDate, sLang, sArea)
			
			' X1_Max is used as hours: with X1_Max = 24 the window is 1440 minutes, and only
			' records with X_Time from 0 to 1439 are plotted.
			X_Scale = _GraphDrawInfo.X1_Max * 60
			For i = 0 To _MeasureResult.Length - 1
				
				' A record with the same time as the last accepted one is skipped. An excluded
				' record is drawn only when ExceptionFlag is set.
				If Date_Buff <> _MeasureResult(i).dtMeasDate AndAlso _
					(Not _MeasureResult(i).bExclude Or _
					_GraphDrawInfo.ExceptionFlag) Then
					Date_Buff = _MeasureResult(i).dtMeasDate
					X_Time = DateDiff(DateInterval.Minute, Start_Date, _MeasureResult(i).dtMeasDate)
					If 0 <= X_Time And X_Time < X_Scale Then
						' Integer division maps minutes to pixels: with X_Scalable = 600 and
						' X_Scale = 1440, a record at 720 minutes lands at X_Origin + 300.
						X_Data = X_Origin + X_Time * X_Scalable \ X_Scale
						' Values above Y1_Low rise from Y_Origin: with Y1_Low = 40, Y1_Max = 240
						' and Y_Scalable = 200, a SYS of 140 gives Y_Origin - 100.
						Y1_SYS = Y_Origin - Fix(Y_Scalable * (_MeasureResult(i).iSYS - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
						Y1_DIA = Y_Origin - Fix(Y_Scalable * (_MeasureResult(i).iDIA - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
						Y1_MAP = Y_Origin - Fix(Y_Scalable * (_MeasureResult(i).iMAP - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
						Y1_PR = Y_Origin - Fix(Y_Scalable * (_MeasureResult(i).iPR - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
						Y2_DP = Y_Border - Fix(Y_Scalable * (_MeasureResult(i).sDP - _GraphDrawInfo.Y2_Low) / (_GraphDrawInfo.Y2_Max - _GraphDrawInfo.Y2_Low))
						' A connecting segment needs an earlier point, so the first plotted record
						' only gets its vertical SYS-to-DIA bar.
						If (MeasCount > 0) Then
							gr.DrawLine(Color_SYS, X_Data_Buff, Y1_SYS_Buff, X_Data, Y1_SYS)
							gr.DrawLine(Color_SYS, X_Data_Buff, Y1_DIA_Buff, X_Data, Y1_DIA)
							gr.DrawLine(Color_SYS, X_Data_Buff, Y1_MAP_Buff, X_Data, Y1_MAP)
							gr.DrawLine(Color_SYS, X_Data, Y1_SYS, X_Data, Y1_DIA)
							If bDP Then gr.DrawLine(Color_SYS, X_Data_Buff, Y2_DP_Buff, X_Data, Y2_DP)
						Else
							gr.DrawLine(Color_SYS, X_Data, Y1_SYS, X_Data, Y1_DIA)
							
						End If
						gr.FillEllipse(Brushes.Gold, X_Data - 2, Y1_PR - 2, 4, 4)
						gr.DrawEllipse(Color_SYS, X_Data - 2, Y1_PR - 2, 4, 4)
						
						' Keeps this point as the start of the next record's segments.
						X_Data_Buff = X_Data
						Y1_SYS_Buff = Y1_SYS
						Y1_DIA_Buff = Y1_DIA
						Y1_MAP_Buff = Y1_MAP
						Y1_PR_Buff = Y1_PR
						Y2_DP_Buff = Y2_DP
						MeasCount = MeasCount + 1
					End If
				End If
			Next 
			
		Catch excp As Exception
			' Any error ends the drawing partway and is reported in a message box.
			MsgBox("clsGraphManager:DataGraph_PrintTrend:" & excp.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, rm.GetString("C4"))
		Finally
			' The pen is released whether or not the drawing failed.
			Color_SYS.Dispose()
		End Try
		
	End Sub
	
	Friend Structure GraphDrawAveData
		Dim iTime As Integer
		Dim bEnd As Boolean
		Dim iNum As Integer
		Dim iSYS As Integer
		Dim iMAP As Integer
		Dim iDIA As Integer
		Dim iPR As Integer
	End Structure
	
	Friend Enum GraphDrawMode
		Preview = 0
		Trend = 1
		Correlation = 2
		HistGrams = 3
		CircadianRhythm = 4
		HBIAnalysis = 5
		PrintTrend = 6
		AveTrend = 7
	End Enum
	
	
	
	
	'Structures for Graph Drawing
	Friend Structure GraphDrawInfo
		Dim DrawMode As GraphDrawMode
		Dim X1_Low As Single
		Dim X1_Max As Single
		Dim X2_Low As Single
		Dim X2_Max As Single
		Dim Y1_Low As Single
		Dim Y1_Max As Single
		Dim Y2_Low As Single
		Dim Y2_Max As Single
		Dim SelectData() As Boolean
		Dim ExceptionFlag As Boolean
		Dim HBISetting() As Integer
	End Structure
	
	Friend Structure GraphDrawData
		Dim dtMeasDate As Date
		Dim iSYS As Integer
		Dim iMAP As Integer
		Dim iDIA As Integer
		Dim iPR As Integer
		Dim sDP As Single
		Dim bExclude As Boolean
		Dim iError As Integer
		Dim sComments As String
		Dim KorO As String
		Dim bManual As Boolean
	End Structure
	
End Class
