' Both functions turn a data count into a table value: the key iDataNum - 3 is checked against the
' N3 keys in index order, and the paired fTTAB or fFTAB entry is returned, linearly interpolated
' from the previous entry when the key falls between two points.
Partial Public Class clsGraphManager

    Private Function dTN3(ByVal iDataNum As Integer) As Double
        Try
            ' Counts under 4 give 0, and counts over 1000 take entry 15 without searching.
            If iDataNum < 4 Then : Return 0
            ElseIf iDataNum > 1000 Then : Return fTTAB(15)
            Else
                For i As Integer = 1 To 15
                    ' Example: a key of 7 lying between N3 values 5 and 10 yields the lower entry
                    ' plus 2/5 of the gap to the upper one.
                    If (iDataNum - 3) <= N3(i) Then
                        If (iDataNum - 3) = N3(i) Then : Return fTTAB(i)
                        Else : Return fTTAB(i - 1) + (iDataNum - 3 - N3(i - 1)) * (fTTAB(i) - fTTAB(i - 1)) / (N3(i) - N3(i - 1))
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox("clsGraphManager:dTN:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Mirrors dTN3, reading fFTAB instead of fTTAB.
    ''' </summary>
    Private Function dFN3(ByVal iDataNum As Integer) As Double
        Try
            If iDataNum < 4 Then : Return 0
            ElseIf iDataNum > 1000 Then : Return fFTAB(15)
            Else
                For i As Integer = 1 To 15
                    If (iDataNum - 3) <= N3(i) Then
                        If (iDataNum - 3) = N3(i) Then : Return fFTAB(i)
                        Else : Return fFTAB(i - 1) + (iDataNum - 3 - N3(i - 1)) * (fFTAB(i) - fFTAB(i - 1)) / (N3(i) - N3(i - 1))
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox("clsGraphManager:dFN3:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return 0
        End Try
    End Function


End Class
