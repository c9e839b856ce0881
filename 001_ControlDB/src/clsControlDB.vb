' Opens a password-protected Access database file through one shared OleDb connection and passes
' that connection to each table manager object, so they all query through it. Callers construct it
' with a log path, pick the file with SetMDBFile, call OpenDB, use the table managers or
' ExecuteFreeSQL, then call CloseDB or Dispose. Failures return False, fill the optional sErr and
' write a log line.
Imports ADODB

Public Class clsControlDB
   Implements System.IDisposable

   Private Const FIX_CONNECT As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
   Private Const CPT_FILE As String = "Optimize.mdb"

   ''' <summary>
   ''' Created once per instance and reused by every OpenDB and CloseDB cycle, so reopening after a
   ''' close works on the same object.
   ''' </summary>
   Private sqlCn As New System.Data.OleDb.OleDbConnection()
   Private sqlDr As System.Data.OleDb.OleDbDataReader

   Public Folder As clsFolder                 ' フォルダテーブル管理クラス
   Public UserMode As clsUserMode             ' ユーザモードテーブル管理クラス
   Public LoginUser As clsLoginUser           ' ログインユーザテーブル管理クラス
   Public Patient As clsPatient               ' 患者テーブル管理クラス
   Public Hospital As clsHospital             ' 医院テーブル管理クラス
   Public GraphStdVal As clsGraphStdVal       ' GraphStdValテーブル管理クラス
   Public MeasModeMain As clsMeasModeMain     ' 測定モードメインテーブル
   Public MeasModeSub As clsMeasModeSub       ' 測定モードサブテーブル
   Public MeasMain As clsMeasMain      ' 測定ファイルメインテーブル
   Public MeasSub As clsMeasSub        ' 測定ファイルサブテーブル
   Public SetLang As clsSetLang               ' 言語設定テーブル管理クラス
   Public DBVersion As clsDBVersion           ' DBバージョンテーブル管理クラス

#Region "New処理"
   ''' <summary>
   ''' sPath is stored in sLogPath for WriteLogFile. The table managers start without a connection
   ''' and only receive one in OpenDB.
   ''' </summary>
   Public Sub New(ByVal sPath As String)
      MyBase.New()

      sLogPath = sPath

      Folder = New clsFolder()
      UserMode = New clsUserMode()
      LoginUser = New clsLoginUser()
      Patient = New clsPatient()
      Hospital = New clsHospital()
      GraphStdVal = New clsGraphStdVal()
      MeasModeMain = New clsMeasModeMain()
      MeasModeSub = New clsMeasModeSub()
      MeasMain = New clsMeasMain()
      MeasSub = New clsMeasSub()
      SetLang = New clsSetLang()
      DBVersion = New clsDBVersion()
   End Sub
#End Region

#Region "Dispose処理"
   ''' <summary>
   ''' Table manager references are dropped on both paths, but the connection is only closed when
   ''' disposing is True, because from a finalizer other managed objects may already be gone.
   ''' </summary>
   Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
      If disposing Then
         ' Prevent FXCOP Warning
      End If

      Folder = Nothing
      UserMode = Nothing
      LoginUser = Nothing
      Patient = Nothing
      Hospital = Nothing
      GraphStdVal = Nothing
      MeasModeMain = Nothing
      MeasModeSub = Nothing
      MeasMain = Nothing
      MeasSub = Nothing
      SetLang = Nothing
      DBVersion = Nothing
      If disposing AndAlso Not sqlCn Is Nothing Then
         sqlCn.Close()
      End If
      sqlCn = Nothing
   End Sub

   Public Overloads Sub Dispose() Implements System.IDisposable.Dispose
      Dispose(True)
      System.GC.SuppressFinalize(Me)
   End Sub
#End Region

#Region "Data Path設定"
   ' アクセス用MDBファイル名を設定する
   Public Function SetMDBFile(ByVal Value As String) As Boolean
      Dim bRv As Boolean = False

      ' Dir returns an empty string when no file matches, so a missing path returns False and
      ' leaves the previous AccessMDBFile in place.
      If Dir(Value) <> vbNullString Then
         AccessMDBFile = Value
         bRv = True
      End If

      Return bRv
   End Function
#End Region

#Region "DB OPEN処理"
   ' データベースオープン処理
   Public Function OpenDB(ByVal sPassword As String, Optional ByRef sErr As String = "") As Boolean
      Try
         ' If the connection is already open, the connection string is not rebuilt and the
         ' password is not checked again, and the method returns True.
         If sqlCn.State <> ConnectionState.Open Then
            sqlCn.ConnectionString = _
               FIX_CONNECT & AccessMDBFile & _
               ";Jet OLEDB:Database Password='" & sPassword & "'" & _
               ";Persist Security Info=False"
            sqlCn.Open()

            ' Every manager holds the same connection object, so CloseDB or a failed reopen
            ' changes the state seen by all of them.
            Folder.sqlCn = sqlCn
            UserMode.sqlCn = sqlCn
            LoginUser.sqlCn = sqlCn
            Patient.sqlCn = sqlCn
            Hospital.sqlCn = sqlCn
            GraphStdVal.sqlCn = sqlCn
            MeasModeMain.sqlCn = sqlCn
            MeasModeSub.sqlCn = sqlCn
            MeasMain.sqlCn = sqlCn
            MeasSub.sqlCn = sqlCn
            SetLang.sqlCn = sqlCn
            DBVersion.sqlCn = sqlCn
         End If
      Catch e As Exception
         sErr = e.Message
         WriteLogFile("Err:clsControlDB:OpenDB:" & e.Message)
         ' Closing here returns the state to Closed, so the next OpenDB call rebuilds the
         ' connection string and tries again.
         sqlCn.Close()
         Return False
      End Try

      Return True
   End Function
#End Region

#Region "DB Close処理"
   ' データベースクローズ処理
   Public Function CloseDB(Optional ByRef sErr As String = "") As Boolean
      Try
         ' Returning True when there is nothing to close makes repeated CloseDB calls and calls
         ' before OpenDB harmless.
         If sqlCn Is Nothing Then
            Return True
         End If

         ' 多重クローズ防止
         If sqlCn.State = ConnectionState.Closed Then
            Return True
         End If

         sqlCn.Close()
      Catch e As Exception
         sErr = e.Message
         WriteLogFile("Err:clsControlDB:CloseDB:" & e.Message)
         Return False
      End Try

      Return True
   End Function
#End Region

#Region "自由なSQL文を実行する"
   ' 自由なSQL文を実行する
   Public Function ExecuteFreeSQL(ByVal sSQL As String, Optional ByRef sErr As String = "") As Boolean
      Dim oCmd As System.Data.OleDb.OleDbCommand
      Dim Cnt As Integer

      Try
         ' A closed connection gives False without setting sErr or logging, unlike an exception.
         If sqlCn.State <> ConnectionState.Open Then
            Return False
         End If

         oCmd = New System.Data.OleDb.OleDbCommand(sSQL, sqlCn)
         ' Success depends only on no exception being thrown, so a statement that affects zero
         ' rows still returns True.
         Cnt = oCmd.ExecuteNonQuery()

      Catch e As Exception
         sErr = e.Message
         WriteLogFile("Err:clsControlDB:ExecuteFreeSQL:" & e.Message)
         Return False
      Finally
         ' oCmd is still Nothing when the early Return False runs, and Finally runs on that path
         ' too.
         If Not IsNothing(oCmd) Then
            oCmd.Dispose()
         End If
      End Try

      Return True
   End Function
#End Region

End Class
