Module modCommon

'----共通変数----
    Public oConn As New OleDb.OleDbConnection
    Public AccessMDBFile As String
    Public sLogPath As String
    '-----------------------------------------------------------
    ' NAME  :WriteLogFile
    ' ACT   :ログファイル書き込み関数
    ' PARM  :sWriteMsg 書き込みメッセージ
    ' RET   :None
    Friend Sub WriteLogFile(ByVal sWriteMsg As String)

        '年月日をつける。
        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite( _
                    sLogPath & "\" _
                    & "ControlDB" _
                    & "_" & Format(Now(), "yyyyMMdd") & ".log")
        '作成した FileStream を使って StreamWriter を作成
        Dim sw As New System.IO.StreamWriter( _
                      fs, _
                      System.Text.Encoding.GetEncoding(932)) '932はシフトJIS

        'ファイルの末尾に移動
        sw.BaseStream.Seek(0, System.IO.SeekOrigin.End)

        sw.WriteLine(Format(Now(), "yyyy/MM/dd HH:mm:ss") _
                    & " " & sWriteMsg)

        'バッファをクリアする
        sw.Flush()
        '閉じる
        sw.Close()

    End Sub
    '-----------------------------------------------------------
    ' NAME  :ChgObjToSqlStr
    ' ACT   :渡された値をSQL文の一部に適した形に変換する
    ' PARM  :objTmp  変換対象
    ' RET   :String  変換後の文字列
    Friend Function ChgObjToSqlStr(ByVal objTmp As Object) As String

        Dim sResult As String
        Dim sTmp As String
        Dim dTmp As Double

        If objTmp Is Nothing Then
            Return "NULL,"
        End If

        ' TypeName gives the Visual Basic name, so a DateTime arrives as Date. A DBNull
        ' becomes NULL, like Nothing. Any type not listed matches no case and the function
        ' returns Nothing.
        Select Case TypeName(objTmp)
            Case "DBNull"
                sResult = "NULL,"
            Case "String"
                If objTmp = "" Then
                    sResult = "NULL,"
                Else
                    sTmp = CType(objTmp, String)
                    ' Single quotes are doubled, so it's becomes 'it''s',.
                    sTmp = Replace(sTmp, "'", "''")
                    sResult = "'" & sTmp & "',"
                End If
            Case "Boolean"
                Dim bTmp As Boolean = CBool(objTmp)
                sResult = bTmp.ToString & ","
            Case "Date", "DateTime"
                '' "#07/20/2006 16:27:33#"
                sResult = "#" & _
                            CDate(objTmp).Month.ToString("00") & "/" & _
                            CDate(objTmp).Day.ToString("00") & "/" & _
                            CDate(objTmp).Year.ToString("0000") & _
                            " " & Format(CDate(objTmp), "HH:mm:ss") & "#,"
            Case "Integer", "Long", "Single", "Double", "Byte", "Short"
                dTmp = Val(objTmp)
                sResult = dTmp.ToString & ","
            Case "Decimal"
                sResult = CDec(objTmp).ToString & ","
        End Select
        Return sResult
    End Function
End Module
