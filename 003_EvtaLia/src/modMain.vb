Imports System.Windows.Forms
Imports ControlDB
Imports FarPoint.Win.Spread
Imports System.Text
Imports System.Threading

Module modMain

#Region "Api宣言"

    ''' <summary>
    ''' WM_CLOSE's value &amp;H10 (16) is also passed as the MsgBox style throughout this module. As
    ''' a style, 16 is MsgBoxStyle.Critical, so those boxes show the critical icon with only an OK
    ''' button.
    ''' </summary>
    Public Const WM_CLOSE = &H10
    Public Const WM_ENDSESSION = &H16
    Public Const WM_SYSCOMMAND = &H112
    Public Const SC_CLOSE = &HF060

    ''' <summary>
    ''' Blocks the calling thread for the given number of milliseconds and always returns 0. On the
    ''' UI thread, no messages are handled during that time.
    ''' </summary>
    Public Function Sleep(ByVal lngMilliseconds As Integer) As Integer
        System.Threading.Thread.Sleep(lngMilliseconds)
        Return 0
    End Function

    ' SHGetSpecialFolderPath
    ' CSIDL の値は Environment.SpecialFolder の値と同じ。取得できれば 1、できなければ 0
    Private Function SHGetSpecialFolderPath(ByVal hwndOwner As IntPtr, ByVal lpszpath As System.Text.StringBuilder, ByVal nfolder As Integer, ByVal fcreate As Integer) As Integer
        ' nfolder is cast straight to Environment.SpecialFolder, and a non-zero fcreate asks the
        ' framework to create the folder. Any exception from the lookup returns 0 and leaves the
        ' caller's builder untouched.
        Dim sPath As String
        Try
            sPath = Environment.GetFolderPath(CType(nfolder, Environment.SpecialFolder), _
                        IIf(fcreate <> 0, Environment.SpecialFolderOption.Create, Environment.SpecialFolderOption.None))
        Catch ex As Exception
            Return 0
        End Try
        ' Clearing and then appending replaces whatever the caller's buffer held. An empty path
        ' from the framework still clears it and yields 0.
        lpszpath.Length = 0
        lpszpath.Append(sPath)
        Return IIf(sPath = "", 0, 1)
    End Function

    ' iniファイルの読込（GetPrivateProfileString と同じ規則）
    ' セクション名・キー名は大文字小文字を区別せず、値の前後の空白と囲みの引用符を除く。
    ' キーが無ければ lpDefault。lpReturnedString には値を Chr(0) で nSize 文字まで埋めて返し、戻り値は値の文字数
    Private Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal iniFilename As String) As Integer
        ' Starts from the default with trailing spaces removed, so a missing file, section or key
        ' returns that default.
        Dim sValue As String = RTrim(lpDefault)
        Dim sSection As String = ""
        Dim sLine As String

        If System.IO.File.Exists(iniFilename) Then
            ' Each line is read with Encoding.Default and trimmed, so indented entries still
            ' match. Lines before any header belong to section "", which no real section name
            ' matches.
            For Each sLine In System.IO.File.ReadAllLines(iniFilename, System.Text.Encoding.Default)
                sLine = sLine.Trim()
                ' A trimmed line that starts with "[" and holds "]" later opens a section, named
                ' by the trimmed text between them. For example, "[ A ]" gives section "A".
                If sLine.StartsWith("[") And sLine.IndexOf("]") > 0 Then
                    sSection = sLine.Substring(1, sLine.IndexOf("]") - 1).Trim()
                ElseIf String.Compare(sSection, lpAppName, True) = 0 And sLine.IndexOf("=") > 0 Then
                    If String.Compare(sLine.Substring(0, sLine.IndexOf("=")).Trim(), lpKeyName, True) = 0 Then
                        sValue = sLine.Substring(sLine.IndexOf("=") + 1).Trim()
                        ' Strips one pair of matching surrounding quotes, double or single, so a
                        ' quoted value "abc" returns abc. A value that is a single quote character
                        ' (length 1) is kept as it is.
                        If sValue.Length >= 2 AndAlso (sValue.StartsWith("""") And sValue.EndsWith("""") Or sValue.StartsWith("'") And sValue.EndsWith("'")) Then
                            sValue = sValue.Substring(1, sValue.Length - 2)
                        End If
                        ' The first matching key wins, and later duplicates in the same section
                        ' are never read.
                        Exit For
                    End If
                End If
            Next
        End If

        ' Keeps at most nSize-1 characters, as the API buffer would. With nSize 1024, a
        ' 2000-character value returns its first 1023 characters; nSize 0 or less keeps nothing.
        If sValue.Length > nSize - 1 Then sValue = sValue.Substring(0, Math.Max(nSize - 1, 0))
        ' Pads with Chr(0) up to nSize, and always adds at least one, so ReadIni's search for the
        ' first Chr(0) finds the value's end. Example: nSize 1024 and value "abc" give "abc"
        ' followed by 1021 Chr(0).
        lpReturnedString = sValue & New String(Chr(0), Math.Max(nSize - sValue.Length, 1))
        Return sValue.Length
    End Function

    ' iniファイルへの書込（WritePrivateProfileString と同じ規則）
    ' 同じキーがあれば書き換え、無ければセクションの最後（セクションも無ければファイルの最後）に追加する。成功で 1、失敗で 0
    Private Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        ' In nInsert, -1 means the section has not been seen yet and -2 means the key was
        ' rewritten in place. Any value of 0 or more is the index where a new key line will be
        ' inserted.
        Dim sLines As New List(Of String)
        Dim sSection As String = ""
        Dim sLine As String
        Dim nInsert As Integer = -1
        Dim i As Integer

        Try
            If System.IO.File.Exists(lpFileName) Then
                sLines.AddRange(System.IO.File.ReadAllLines(lpFileName, System.Text.Encoding.Default))
            End If

            For i = 0 To sLines.Count - 1
                sLine = sLines(i).Trim()
                If sLine.StartsWith("[") And sLine.IndexOf("]") > 0 Then
                    sSection = sLine.Substring(1, sLine.IndexOf("]") - 1).Trim()
                    ' Only the first header of the wanted section sets the insertion point just
                    ' after it; a repeated header later in the file does not reset it.
                    If nInsert < 0 And String.Compare(sSection, lpApplicationName, True) = 0 Then nInsert = i + 1
                ElseIf String.Compare(sSection, lpApplicationName, True) = 0 Then
                    ' An existing key line is replaced by a freshly built "key=value" line, so its
                    ' old spacing disappears and the key takes lpKeyName's spelling and case.
                    If sLine.IndexOf("=") > 0 AndAlso String.Compare(sLine.Substring(0, sLine.IndexOf("=")).Trim(), lpKeyName, True) = 0 Then
                        sLines(i) = lpKeyName & "=" & lpString
                        nInsert = -2
                        Exit For
                    End If
                    ' Each non-blank line inside the section moves the insertion point just past
                    ' it, so trailing blank lines stay after the new key. Example:
                    ' ["[A]","x=1","","[B]"], writing y into A, inserts at index 2 and gives
                    ' ["[A]","x=1","y=…","","[B]"].
                    If sLine <> "" Then nInsert = i + 1
                End If
            Next

            ' When the section was never found, a header is appended at the end of the file and
            ' the key goes right after it. A new or empty file gets just these two lines.
            If nInsert = -1 Then
                sLines.Add("[" & lpApplicationName & "]")
                nInsert = sLines.Count
            End If
            If nInsert >= 0 Then sLines.Insert(nInsert, lpKeyName & "=" & lpString)

            ' The whole file is rewritten. Any I/O failure, such as a read-only file or a missing
            ' folder, falls into the catch and returns 0.
            System.IO.File.WriteAllLines(lpFileName, sLines.ToArray(), System.Text.Encoding.Default)
        Catch ex As Exception
            Return 0
        End Try

        Return 1
    End Function

#End Region

#Region "Structure"

#End Region

#Region "Constant"


    ''' <summary>
    ''' These are the prefixes of TreeNode.Tag strings, which have the form "Prefix:ID". The tree
    ''' helpers below split on ":" and branch on the first part.
    ''' </summary>
    Public Const FOLDER As String = "Folder"
    Public Const PERSONN As String = "PersonN"
    Public Const PERSONM As String = "PersonM"
    Public Const PERSONF As String = "PersonF"
    Public Const ACRORD As String = "AcroRd32.exe"
    Public Const ACROBAT As String = "Acrobat.exe"
    'Lang and Area
    Public Const JA As String = "ja"
    ''' <summary>
    ''' sLang holds one of these language codes and sArea one of the area codes below. They are
    ''' joined as "lang-AREA" to build cultures; UK holds "GB", so EN with UK builds "en-GB". The
    ''' date helpers switch on these same constants.
    ''' </summary>
    Public Const EN As String = "en"

    Public Const FR As String = "fr"
    Public Const ES As String = "es"
    Public Const ZH As String = "zh"
    Public Const RU As String = "ru"

    Public Const JP As String = "JP"
    Public Const US As String = "US"
    Public Const UK As String = "GB"

    ''' <summary>
    ''' VB names are case-insensitive, so the area codes that spell the same as a language code need
    ''' other names; they are FRR, ESS and RUU.
    ''' </summary>
    Public Const FRR As String = "FR"
    Public Const ESS As String = "ES"
    Public Const CN As String = "CN"
    Public Const RUU As String = "RU"
    '===============================================================================
    ' パスワード
    '===============================================================================
    Public Const gsPassword As String = "<DB_PASSWORD>"

    ' エラー表示のメッセージボックス
    Public Const MSG_ICO_ERR As MsgBoxStyle = MsgBoxStyle.Critical

    '===============================================================================
    ' 権限（LoginUser.Authority）
    '===============================================================================
    Public Enum PropertyAuthority
        ''' <summary>
        ''' Authority levels held in the module's Authority field, whose default of 30 equals
        ''' Administrator.
        ''' </summary>
        Manager = 20
        Administrator = 30
    End Enum

    Public Enum eAuthority
        Doctor = 20
    End Enum

    '===============================================================================
    ' 解析区間（MeasMain.AnalyzeMode　0:全体のみ　1:部分区間あり）
    '===============================================================================
    Public Enum E_AnalyzeMode
        GRAPH = 0
        AREA = 1
    End Enum

#End Region

#Region "Public Member"

    ''' <summary>
    ''' In ChgSprColorWhite, Color.White is a shared member, so it yields white whatever value this
    ''' field holds.
    ''' </summary>
    Public Color As System.Drawing.Color

    ' ﾊﾞｰｼﾞｮﾝ情報
    Public sVersion As String = "Ver 3.02.04"
    ''' <summary>
    ''' This version is written to, or compared with, the single DBVersion record by
    ''' CheckAndUpDateDBVersionInfo.
    ''' </summary>
    Private sDBVersion As String = "V1.00.000"

    Public Const NG_SIGN As String = "---"

    Public const DEF_WkHi  As Integer = 135       '家庭用起床時 上限
    Public const DEF_WkLo  As Integer =  85       '家庭用起床時 下限
    Public const DEF_SpHi  As Integer = 120       '外出用起床時 上限
    Public const DEF_SpLo  As Integer =  75       '外出用起床時 下限
    Public const DEF_24Hi  As Integer = 130       '24時間平均 上限
    Public const DEF_24Lo  As Integer =  80       '24時間平均 下限

    ''' <summary>
    ''' Main sets this once, to a fixed value rather than the current time.
    ''' </summary>
    Public FIXDATE As DateTime  '連動用固定日付
    '===============================================================================
    ' データベースへのパス
    '===============================================================================
    Public Const DBNAME As String = "\DrPro3Access2003.mdb"

    '===============================================================================
    'データベース管理オブジェクトの定義
    '===============================================================================
    Public objDB As clsControlDB

    '===============================================================================
    'リソースファイル管理オブジェクトの定義
    '===============================================================================
    Public rm As System.Resources.ResourceManager
    '===============================================================================
    'カルチャー管理オブジェクトの定義
    '===============================================================================
    Public culture As System.Globalization.CultureInfo

    '===============================================================================
    ' アカウント
    '===============================================================================
    Public Const ADMIN = "administrator"

    ' DR pro3PCソフトのマルチモード（1ユーザーで複数測定データ管理機能(RS232Cデジ血圧計,自動血圧計部分TMのデータ引っ張り込み操作)）
    Public bMultiMode As Boolean
    ' 言語区分
    Public sLang As String
    '国区分
    Public sArea As String

    '===============================================================================
    ' サーバーの印刷システムに渡すコマンドライン文字列を格納する為の変数型文字列定義
    '===============================================================================
    Public sgCmd As String
    ' 終了処理実行中チェックフラグ
    Private bStart As Boolean
    ''' <summary>
    ''' bStart, above, is the flag Main spins on while the splash form is shown; only the
    ''' CancelPause setter changes it to True. bExit is set through ExitProc.
    ''' </summary>
    Private bExit As Boolean
    ' 複数機器接続モード
    Public fmSplash As frmSplash
    ''' <summary>
    ''' Shared references to the application's forms, so any form can reach another. Of these, Main
    ''' assigns only fmSplash and fmMain.
    ''' </summary>
    Public fmLogin As frmLogin
    Public fmSetModeAccount As frmSetModeAccount
    Public fmEntryPatient As frmEntryPatient
    Public fmMain As frmMain
    Public fmQuickCommand As frmQuickCommand
    Public fmEntryAccount As frmEntryAccount
    Public fmDspPatient As frmDspPatient
    Public fmSndData As frmSndData
    Public fmRcvData As frmRcvData
    Public fmChgMode As frmChgMode
    Public fmHospital As frmHospital
    Public fmEntryPatientSimple As frmEntryPatientSimple
    Public fmGraphStdVal As frmGraphStdVal
    Public fmMenteMeasMode As frmMenteMeasMode
    Public fmChgSelSection As frmChgSelSection
    Public fmImport As frmImport
    Public fmSearchAndExport As frmSearchAndExport
    Public fmPreview As frmPreview
    Public fmSetPrint As frmSetPrint
    Public fmSelLang As frmSelLang
    Public fmSetRiseSleep As frmSetRiseSleep
    Public fmAppInsurance As frmAppInsurance

    'OSが再起動されてTaskバーに格納される機能の為
    Public icoCheck As New Icon(System.Windows.Forms.Application.StartupPath & "\icon\check.ico")
    ''' <summary>
    ''' Both icons are loaded from the icon folder beside the executable while the module
    ''' initializes, before Main's body runs. A missing file therefore stops startup with an
    ''' exception.
    ''' </summary>
    Public icoCurrent As New Icon(System.Windows.Forms.Application.StartupPath & "\icon\current.ico")

    Public LoginName As [String] = ADMIN
    ''' <summary>
    ''' The default login is the administrator account at level 30, the Administrator value of
    ''' PropertyAuthority.
    ''' </summary>
    Public Authority As Integer = 30

    ''' <summary>
    ''' Main sets _LocalLogPath first thing, and WriteLogFile and PrevInstance's lock file rely on
    ''' it. _LocalIniPath is set in Main before the first WriteIni.
    ''' </summary>
    Public _LocalLogPath As String
    Public _LocalIniPath As String
    Private Const CSIDL_COMMON_DOCUMENTS As Integer = &H2E

    ''' <summary>
    ''' A named mutex, created unowned when the module initializes. PrevInstance tries to take it
    ''' without waiting, and ownership then stays with this thread for the life of the process.
    ''' </summary>
    Public _Mutex As Threading.Mutex = New Threading.Mutex(False, "EvtaLia")
    ' Mono keeps a named mutex to its own process; a lock on a file in the data folder is seen by a second process too
    Private _Lock As IO.FileStream

#End Region

#Region "Main"

#End Region

    '**********************************************************************
    ' 処理概要：メインモジュール
    ' 　　引数： 
    ' 　戻り値：なし
    '**********************************************************************
    <STAThread()> _
    Public Sub Main()
        'Privateメンバー変数
        Dim bAutoLang As Boolean
        Dim dtLimit As DateTime

        Dim sErrMsg As String

        Dim assembly As System.Reflection.Assembly

        Dim objReg As Microsoft.Win32.RegistryKey
        Dim obj As Object
        Dim strLocale As String

        ' sgCmd holds the full path of the running executable.
        sgCmd = Application.ExecutablePath

        'DBファイルの配置場所
        'DBファイル格納フォルダパス
        Dim _LocalDBPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\TORTAZO\EvtaLia\database"
        'Logファイル格納フォルダパス
        _LocalLogPath = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\TORTAZO\EvtaLia\log"
        'フォルダ無ければ作成
        If System.IO.Directory.Exists(_LocalDBPath) = False Then
            ' Both folders are created before anything touches them, because the database copy,
            ' the lock file in PrevInstance and WriteLogFile all assume they exist.
            ' CreateDirectory also creates any missing parent folders.
            System.IO.Directory.CreateDirectory(_LocalDBPath)
        End If
        If System.IO.Directory.Exists(_LocalLogPath) = False Then
            System.IO.Directory.CreateDirectory(_LocalLogPath)
        End If

        'Win7の場合だけ、フォルダコピー権限を追加
        If Dir(Application.StartupPath & "\yes.txt") <> "" Then
            ' AddSecurity runs only when a yes.txt file sits beside the executable, since Dir
            ' returns "" when the file is missing. That file is then fed to the command's standard
            ' input.
            AddSecurity(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\TORTAZO\EvtaLia\database", Application.StartupPath & "\yes.txt")
            AddSecurity(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\TORTAZO\EvtaLia\log", Application.StartupPath & "\yes.txt")
        End If

        'iniファイル
        _LocalIniPath = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\TORTAZO\EvtaLia\EvtaLia.ini"
        ' The ini file and the database are copied from the install folder only when absent, so
        ' settings and records already in the common application data folder survive restarts.
        If System.IO.File.Exists(_LocalIniPath) = False Then
            System.IO.File.Copy(Application.StartupPath & "\EvtaLia.ini", _LocalIniPath)
        End If


        'DBファイル
        If System.IO.File.Exists(_LocalDBPath & DBNAME) = False Then
            System.IO.File.Copy(Application.StartupPath & "\database" & DBNAME, _LocalDBPath & DBNAME)
        End If

        'データベース管理オブジェクト(DBのパスが必要)
        objDB = New clsControlDB(_LocalLogPath)
        ' End stops the process at once, without any form closing code.
        If objDB Is Nothing Then End

        'データベースのファイル名をセット
        If objDB.SetMDBFile(_LocalDBPath & DBNAME) = False Then
            ' The failure pattern is to close the splash if present, show the message and then
            ' End; it repeats for each startup step below.
            If fmSplash IsNot Nothing Then fmSplash.Close()

            MsgBox(rm.GetString("M1070"), WM_CLOSE, rm.GetString("C3"))
            End
        End If

        'データベースOPEN
        If objDB.OpenDB(gsPassword, sErrMsg) = False Then
            If fmSplash IsNot Nothing Then fmSplash.Close()

            MsgBox(rm.GetString("M1071") + vbCrLf + sErrMsg, WM_CLOSE, rm.GetString("C3"))
            End
        End If

        '言語区分取得
        If objDB.SetLang.CreateRecordSet("", sErrMsg) = False Then
            MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
            objDB.CloseDB()

            End
        End If

        ' Reads every row of the language table, and only the last row's values survive. With no
        ' rows, sLang and sArea stay Nothing, which leads into the locale branch below.
        While objDB.SetLang.Read
            sLang = objDB.SetLang.LangKind
            sArea = objDB.SetLang.AreaKind
        End While

        objDB.SetLang.CloseReader()

        ' An empty stored area means no language choice has been saved. The language is then taken
        ' from the current user's Windows locale and, through bAutoLang, written back to the table
        ' later.
        If sArea Is Nothing OrElse sArea.Trim() = "" Then
            bAutoLang = True

            ' A missing International key ends the program without any message.
            objReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Control Panel\International", False)
            If objReg Is Nothing Then
                End
            End If

            ' Locale is read as text. Each Case maps one or more of these strings to a
            ' language/area pair, and any unlisted value falls back to EN/UK.
            obj = objReg.GetValue("Locale")
            Select Case obj
                Case "00000411"
                    ' A stored language of EN with an empty area keeps English with area UK.
                    ' Otherwise, this locale gives JA/JP.
                    If sLang = EN And sArea = "" Then
                        sLang = EN
                        sArea = UK
                    Else
                        sLang = JA
                        sArea = JP
                    End If
                Case "00000409"
                    sLang = EN
                    sArea = US
                Case "00000804"
                    sLang = ZH
                    sArea = CN
                Case "00000809"
                    sLang = EN
                    sArea = UK
                Case "0000040C", "00000C0C"
                    sLang = FR
                    sArea = FRR
                Case "00000C0A", "0000080A", "0000200A", "0000240A", "0000280A", "00002C0A", "0000300A", "0000340A", "0000380A", "00003C0A", "0000400A"
                    sLang = ES
                    sArea = ESS
                Case Else
                    sLang = EN
                    sArea = UK

            End Select

            If sLang = "" Or sArea = "" Then
                MsgBox("Non support language", WM_CLOSE, "Alert")
                End
            End If
        End If

        'カルチャーを設定する
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(sLang & "-" & sArea)

        ' The culture set just above is, for example, "fr-FR" for FR and FRR. It changes only
        ' CurrentUICulture, so number and date parsing on this thread still follow CurrentCulture.
        assembly = System.Reflection.Assembly.GetExecutingAssembly

        'リソース管理オブジェクト
        rm = New Resources.ResourceManager(assembly.GetName.Name & ".msg-" & sLang, assembly)

        ' rm, above, reads resources named "<assembly name>.msg-<sLang>", one set per language.
        ' When the language came from the locale, the table is cleared and one row with the chosen
        ' pair is written, so the next start reads it and skips the locale branch.
        If bAutoLang = True Then
            If objDB.SetLang.DeleteRecord(sErrMsg) = False Then
                MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
                End
            End If

            If objDB.SetLang.InsertRecord(sLang, sArea, sErrMsg) = False Then
                MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
                End
            End If
        End If

        '=================================================================================
        '　　必要な部分（終了期限が必要(No1,No2)であれば、そのコードを入れてください）　　
        '=================================================================================
        dtLimit = DateAdd(DateInterval.Year, 1999, dtLimit)
        ' dtLimit starts at the DateTime default (year 1, first day, midnight), so adding 1999
        ' years gives the first instant of year 2000. That fixed value becomes FIXDATE.
        FIXDATE = dtLimit

        'アプリの重複チェック
        If PrevInstance() Then
            ' The duplicate check comes after the database is opened and the language set, so its
            ' message is localized. A second instance ends here, before touching the version
            ' record or the ini file.
            MsgBox(rm.GetString("M1069"), WM_CLOSE, rm.GetString("C3"))
            End
        End If

        'データベースのバージョンチェック
        CheckAndUpDateDBVersionInfo()

        'LiteInfoをiniファイルに記録
        WriteIni(_LocalIniPath, "AppInfo", "Version", Replace(sVersion, "Ver ", ""))
        ' "Ver 3.02.04" is stored as "3.02.04", and the integer 1 for Lite becomes the string "1"
        ' through WriteIni's parameter. The Boolean results of these writes are not checked.
        WriteIni(_LocalIniPath, "AppInfo", "Lang", sLang)
        WriteIni(_LocalIniPath, "AppInfo", "Lite", 1)

        ' Main loops on DoEvents until an assignment to CancelPause sets bStart to True, so the
        ' splash form's code has to set it or startup never continues. The loop keeps the CPU busy
        ' while it waits.
        bStart = False
        fmSplash = New frmSplash
        fmSplash.Show()
        While bStart = False
            Application.DoEvents()
        End While

        ' Application.Run is called without a form, so the message loop keeps running after fmMain
        ' closes. It ends only through Application.Exit or ExitThread.
        fmMain = New frmMain
        fmMain.Show()

        Application.Run()
    End Sub
#Region "アクセス権限を追加"
    Private Function AddSecurity(ByVal sFolderPath As String, sYesFile As String) As Boolean

        Try
            ' Runs the command interpreter named by the ComSpec variable with cacls, granting
            ' BUILTIN\Users full control (/G …:F) on sFolderPath. Because /E is not given, cacls
            ' replaces the folder's access list rather than editing it. Its confirmation prompt is
            ' answered by redirecting sYesFile into standard input.
            Dim pInfo As New System.Diagnostics.ProcessStartInfo()
            ''使用するアプリケーションのパスを指定する
            pInfo.FileName = System.Environment.GetEnvironmentVariable("ComSpec")

            '標準入力を使用する
            pInfo.RedirectStandardInput = False
            '標準出力をリダイレクトする
            pInfo.RedirectStandardOutput = True
            'シェル機能を使用しない
            pInfo.UseShellExecute = False
            'コンソール・ウィンドウを開かない
            pInfo.CreateNoWindow = True

            'コマンドラインを指定
            pInfo.Arguments = "/c cacls """ & sFolderPath & """ /G BUILTIN\Users:F < """ & sYesFile & """"

            '起動
            Dim p As System.Diagnostics.Process = System.Diagnostics.Process.Start(pInfo)

            '標準出力の読み取り
            Dim results As String = p.StandardOutput.ReadToEnd()


            ' Standard output is read to the end before WaitForExit, so the child cannot stall on
            ' a full output pipe. The text that is read is discarded.
            Call p.WaitForExit()

            ' True only means the process ran to completion; the exit code of cacls is not
            ' checked. Any exception, such as ComSpec being unset or a start failure, returns
            ' False.
            Return True
        Catch ex As Exception

        End Try

        Return False

    End Function

#End Region

#Region "データベースのバージョンチェック"
    Private Function CheckAndUpDateDBVersionInfo() As Boolean

        Dim lngRecNum As Long
        Dim sErrMsg As String
        Dim tVer() As clsDBVersion.tDBVersion
        Dim bRtn As Boolean

        ' CreateRecordSet only tests that the version table can be queried; its reader is closed
        ' at once and the data is read again through GetData. On failure, a style-64 (Information)
        ' message is shown and the table is left alone.
        bRtn = objDB.DBVersion.CreateRecordSet(sErrMsg)
        If bRtn = False Then
            MsgBox(rm.GetString("M1112") & vbCrLf & rm.GetString("M1113"), 64, rm.GetString("C5"))
            Exit Function
        End If

        objDB.DBVersion.CloseReader()

        If objDB.DBVersion.GetData(tVer, lngRecNum, sErrMsg) = False Then
            MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
            Exit Function
        End If

        ' With zero records, sDBVersion is inserted as the first record. With one record, nothing
        ' happens if it matches; otherwise the user is asked with style 36 (Yes/No with a question
        ' icon), and on Yes the record is updated. More than one record is left untouched. Exit
        ' Function returns False, so a match or a declined update also gives False.
        Select Case lngRecNum
            Case 0
                ReDim tVer(0)
                tVer(0).DBVer = sDBVersion
                If objDB.DBVersion.InsertRecord(tVer(0), sErrMsg) = False Then
                    MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
                End If
            Case 1
                If tVer(0).DBVer = sDBVersion Then
                    Exit Function
                End If

                If MsgBox(rm.GetString("M1114") & vbCrLf & rm.GetString("M1115") & tVer(0).DBVer & vbCrLf & rm.GetString("M1116") & sDBVersion & vbCrLf & rm.GetString("M1117"), 36, rm.GetString("C1")) = MsgBoxResult.No Then
                    Exit Function
                End If

                tVer(0).DBVer = sDBVersion
                If objDB.DBVersion.UpdateRecord(tVer(0), sErrMsg) = False Then
                    MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
                End If
        End Select

        Return True

    End Function
#End Region

    '==============================================================================================
    ' 機能       : 数字のみ許可
    ' 返り値     : 
    '==============================================================================================
    Public Function ChkKeyPressInt(ByRef e As System.Windows.Forms.KeyPressEventArgs)

        ' 入力キーが0-9と、バック　スペースでない場合は、イベントをキャンセル
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            ' キーが押されたことを表すイベントをキャンセルする
            e.Handled = True
        End If
    End Function

    '==============================================================================================
    ' 機能       : 数字と「.」のみ許可(float型)
    ' 返り値     : 
    '==============================================================================================
    Public Function ChkKeyPressSng(ByRef e As System.Windows.Forms.KeyPressEventArgs)

        ' 入力キーが0-9と、バック　スペースでない場合は、イベントをキャンセル
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack And e.KeyChar <> "."c Then
            ' キーが押されたことを表すイベントをキャンセルする
            e.Handled = True
        End If
    End Function

    '==============================================================================================
    ' 機能       : 数字と「-」のみ許可(電話番号)
    ' 返り値     : 
    '==============================================================================================
    Public Function ChkKeyPressPhone(ByRef e As System.Windows.Forms.KeyPressEventArgs)

        ' 入力キーが0-9と、バック　スペースでない場合は、イベントをキャンセル
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack And e.KeyChar <> "-"c Then
            ' キーが押されたことを表すイベントをキャンセルする
            e.Handled = True
        End If
    End Function

    '==============================================================================================
    ' 機能       : フォルダーをツリービューにセット
    ' 返り値     : 
    '==============================================================================================
    Public Function SetTrvGroupFolder(ByVal trv As TreeView, ByVal imgLstTree As ImageList) As Boolean

        ' Builds the folder tree. After clearing, the first record with ParentID 0 in the sorted
        ' list becomes the single top node, and SearchRoot attaches all descendants to it. The
        ' sort (Exempt DESC, ParentID, ID) decides which ParentID-0 record wins and the order in
        ' which siblings appear.
        Dim i As Long
        Dim bRootFind As Boolean
        Dim lngRetID As Long
        Dim sErrMsg As String

        Dim bRtn As Boolean

        Dim tFolder() As clsFolder.tFolder = Nothing

        'ログインに表示するアカウントをﾘｽﾄﾎﾞｯｸｽへ登録 
        trv.Nodes.Clear()
        trv.ImageList = imgLstTree

        '検索して見つかったレコードを読み込む
        If objDB.Folder.GetData("Order by Exempt DESC, ParentID, ID", tFolder, sErrMsg) = False Then
            MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
            Return False
        End If

        ' GetData can succeed with no records and leave tFolder as Nothing; the tree then stays
        ' empty and False is returned.
        If tFolder Is Nothing Then Return False

        'Rootを捜す
        For i = 0 To UBound(tFolder)
            If tFolder(i).ParentID = 0 Then
                trv.Nodes.Add(tFolder(i).Name)
                ' Tags take the form "Folder:<ID>", so later searches and ChgFolderInfo can tell
                ' folders from patients and recover the ID.
                trv.Nodes(0).Tag = FOLDER + ":" & tFolder(i).ID.ToString
                lngRetID = tFolder(i).ID
                bRootFind = True
                Exit For
            End If
        Next i

        If bRootFind = False Then
            MsgBox(rm.GetString("M1022"), WM_CLOSE, rm.GetString("C4"))
            Return False
        End If

        ' SearchRoot's result is not used; success is reported as soon as a root exists.
        bRtn = SearchRoot(trv.Nodes(0), lngRetID, tFolder)

        Return True
    End Function

    '==============================================================================================
    ' 関数名     ：SearchRoot()
    ' 機能       : ルートノードの子ノードを作成する
    ' 返り値     : Boolean
    '==============================================================================================
    Private Function SearchRoot(ByVal node As TreeNode, ByVal RootID As Long, ByVal tData() As clsFolder.tFolder) As Boolean

        ' Works depth-first. For each record whose ParentID equals RootID, a child node is added
        ' and the function calls itself with that child's ID. The records must form a tree, since
        ' a cycle of ParentIDs would recurse without end.
        Dim i As Long
        Dim lngCnt As Integer
        Dim bRtn As Boolean

        bRtn = False

        '主階層下の全てのノードを作成する
        For i = 0 To UBound(tData)
            If tData(i).ParentID = 0 Then
                Continue For
            End If

            ' lngCnt is the index of the child just added, which holds because node starts with no
            ' children. A folder that receives children gets image 1, while a childless one keeps
            ' the default image.
            If tData(i).ParentID = RootID Then
                'ノードを追加する
                node.ImageIndex = 1
                node.SelectedImageIndex = 1
                node.Nodes.Add(tData(i).Name)
                node.Nodes(lngCnt).Tag = FOLDER + ":" & tData(i).ID.ToString
                SearchRoot(node.Nodes(lngCnt), tData(i).ID, tData)
                lngCnt = lngCnt + 1
            End If
        Next

        bRtn = True

        Return bRtn

    End Function

    '==============================================================================================
    ' 機能       : メンバーをツリービューにセット
    ' 返り値     : 
    '==============================================================================================
    Public Function SetTrvGroupMembar(ByVal trv As TreeView, ByVal imgLstTree As ImageList) As Boolean

        ' SetTrvGroupFolder must already have built trv.Nodes(0). Patients are loaded ordered by
        ' KarteNo. SearchTreeNode files them into every folder below the top node, then
        ' SearchTreeNodeRoot files those whose FolderID is the top folder itself.
        Dim i As Long
        Dim tPatient() As clsPatient.tPatient
        Dim lngRecNum As String
        Dim sErrMsg As String
        Dim bRtn As Boolean

        'メンバー一覧をリストビューに表示
        bRtn = False

        '検索して見つかったレコードを読み込む
        If objDB.Patient.GetData("ORDER BY KarteNo", tPatient, lngRecNum, sErrMsg) = False Then
            MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
            Exit Function
        End If

        SearchTreeNode(trv.Nodes(0), tPatient)
        SearchTreeNodeRoot(trv.Nodes(0), tPatient)
        bRtn = True

        Return bRtn

    End Function

    '==============================================================================================
    ' 関数名     ：SearchTreeNode()
    ' 機能       : ルートノードの子ノードを作成する
    ' 返り値     : Boolean
    '==============================================================================================
    Private Function SearchTreeNode(ByVal trvNode As TreeNode, ByVal tdata() As clsPatient.tPatient) As Boolean

        ' lngCnt is the next child index under nodeSub. It starts as the number of children
        ' nodeSub already has and grows by one per patient added, so Nodes.Item(lngCnt) always
        ' addresses the node just added.
        Dim i As Long, lngCnt As Integer
        Dim node As TreeNode
        Dim nodeSub As TreeNode
        Dim strTmp() As String

        Dim bRtn As Boolean

        bRtn = False

        If tdata Is Nothing Then Exit Function

        '主階層下のノードを見ていく
        For Each nodeSub In trvNode.Nodes
            For Each node In nodeSub.Nodes
                lngCnt = lngCnt + 1
            Next node

            strTmp = Split(nodeSub.Tag, ":")

            ' Patient nodes have no subfolders and are skipped. This matters in the recursive call
            ' too, whose children now include the patient nodes added here.
            If strTmp(0) = PERSONN Or strTmp(0) = PERSONM Or strTmp(0) = PERSONF Then 'Personならスルー
                Continue For
            End If

            'folderのレコード数だけまわす
            For i = 0 To UBound(tdata)
                ' strTmp(1) is the folder ID as text and is compared with the numeric FolderID
                ' under VB's conversion rules. Each match adds one patient node.
                If strTmp(1) = tdata(i).FolderID Then

                    Select Case sLang
                        Case JA, ZH
                            ' The family name comes first for JA and ZH, and the given name first
                            ' otherwise.
                            nodeSub.Nodes.Add(tdata(i).LastName + " " + tdata(i).FirstName) 'True>>Name  False>>ID
                        Case Else
                            nodeSub.Nodes.Add(tdata(i).FirstName + " " + tdata(i).LastName) 'True>>Name  False>>ID
                    End Select
                    'ノードが増えた分lngCntを増やす

                    Select Case tdata(i).Sex    '0:女性 1:男性
                        ' Sex values 0, 1 and 2 choose the tag prefix PersonN, PersonM or PersonF
                        ' and images 2, 3 or 4. Any other value leaves the new node untagged, with
                        ' the default image.
                        Case 0
                            nodeSub.Nodes.Item(lngCnt).Tag = "PersonN:" + CStr(tdata(i).ID)
                            nodeSub.Nodes.Item(lngCnt).ImageIndex = 2
                            nodeSub.Nodes.Item(lngCnt).SelectedImageIndex = 2
                        Case 1
                            nodeSub.Nodes.Item(lngCnt).Tag = "PersonM:" + CStr(tdata(i).ID)
                            nodeSub.Nodes.Item(lngCnt).ImageIndex = 3
                            nodeSub.Nodes.Item(lngCnt).SelectedImageIndex = 3
                        Case 2
                            nodeSub.Nodes.Item(lngCnt).Tag = "PersonF:" + CStr(tdata(i).ID)
                            nodeSub.Nodes.Item(lngCnt).ImageIndex = 4
                            nodeSub.Nodes.Item(lngCnt).SelectedImageIndex = 4
                    End Select

                    lngCnt = lngCnt + 1
                End If
            Next i

            '検索結果がゼロならMankeyIconに、１以上ならTreIconへ
            If lngCnt = 0 Then
                ' lngCnt now counts all children, both existing subfolders and added patients, so
                ' only a folder with neither gets image 0.
                nodeSub.ImageIndex = 0
                nodeSub.SelectedImageIndex = 0
            Else
                nodeSub.ImageIndex = 1
                nodeSub.SelectedImageIndex = 1
            End If

            ' Recursion descends into the subfolders after this folder's patients are added, and
            ' lngCnt is reset for the next sibling.
            Call SearchTreeNode(nodeSub, tdata)
            lngCnt = 0
        Next nodeSub

        bRtn = True

        Return bRtn

    End Function

    '==============================================================================================
    ' 関数名     ：SearchTreeNodeAndSelected()
    ' 機能       : ノードを再帰的に検索してひもづくPersonノードをカレントにする
    '              (TreeNodeオブジェクトTagプロパティにデータを書き込む時に内部で使用してい る"Class:ID")
    ' 返り値     : Boolean
    '==============================================================================================
    Public Function SearchTreeNodeAndSelected(ByVal trvTmp As TreeView, ByVal trvNode As TreeNode, ByVal PatientID As String) As Boolean

        ' Works depth-first over the subtree: patient nodes are compared by their ID text, and
        ' other nodes are searched recursively. The first match becomes the TreeView's selected
        ' node and stops the search. No match leaves the selection unchanged and returns False.
        Dim node As TreeNode
        Dim strTmp() As String
        Dim bRtn As Boolean

        bRtn = False

        For Each node In trvNode.Nodes
            strTmp = Split(node.Tag, ":")
            If strTmp(0) = PERSONN Or strTmp(0) = PERSONM Or strTmp(0) = PERSONF Then 'Personなら
                If PatientID = strTmp(1) Then
                    trvTmp.SelectedNode = node
                    bRtn = True
                    Exit For
                End If
            Else
                If SearchTreeNodeAndSelected(trvTmp, node, PatientID) Then
                    bRtn = True
                    Exit For
                End If
            End If
        Next node

        Return bRtn

    End Function

    '==============================================================================================
    ' 関数名     ：SearchTreeNodeRoot()
    ' 機能       : TopレベルFolderより下の全部を検索する
    ' 返り値     : Boolean
    '==============================================================================================
    Private Function SearchTreeNodeRoot(ByVal trvNode As TreeNode, ByVal tdata() As clsPatient.tPatient) As Boolean

        ' Files only the patients that belong directly to trvNode's own folder, normally the top
        ' node, which SearchTreeNode never fills because it starts from the children. This
        ' function does not recurse. Counting the existing children first makes lngCnt the index
        ' of each new node.
        Dim i As Long, lngCnt As Integer
        Dim node As TreeNode
        Dim strTmp() As String

        If tdata Is Nothing Then Exit Function

        'ノードへデータを書き込む
        strTmp = Split(trvNode.Tag, ":")
        If strTmp(0) = PERSONN Or strTmp(0) = PERSONM Or strTmp(0) = PERSONF Then 'Personならスルー
            Exit Function
        End If

        For Each node In trvNode.Nodes
            lngCnt = lngCnt + 1
        Next node

        'folderのレコード数だけまわす
        For i = 0 To UBound(tdata)
            ' CDbl turns the tag's ID text into a number for the comparison with FolderID; ID text
            ' that is not numeric throws.
            If CDbl(strTmp(1)) = tdata(i).FolderID Then

                Select Case sLang
                    Case JA, ZH
                        trvNode.Nodes.Add(tdata(i).LastName + " " + tdata(i).FirstName) 'True>>Name  False>>ID
                    Case Else
                        trvNode.Nodes.Add(tdata(i).FirstName + " " + tdata(i).LastName) 'True>>Name  False>>ID
                End Select

                'ノードが増えた分lngCntを増やす

                Select Case tdata(i).Sex    '0:女性 1:男性
                    Case 0
                        trvNode.Nodes.Item(lngCnt).Tag = "PersonN:" + CStr(tdata(i).ID)
                        trvNode.Nodes.Item(lngCnt).ImageIndex = 2
                        trvNode.Nodes.Item(lngCnt).SelectedImageIndex = 2
                    Case 1
                        trvNode.Nodes.Item(lngCnt).Tag = "PersonM:" + CStr(tdata(i).ID)
                        trvNode.Nodes.Item(lngCnt).ImageIndex = 3
                        trvNode.Nodes.Item(lngCnt).SelectedImageIndex = 3
                    Case 2
                        trvNode.Nodes.Item(lngCnt).Tag = "PersonF:" + CStr(tdata(i).ID)
                        trvNode.Nodes.Item(lngCnt).ImageIndex = 4
                        trvNode.Nodes.Item(lngCnt).SelectedImageIndex = 4
                End Select

                lngCnt = lngCnt + 1
            End If
        Next i

    End Function

    '==============================================================================================
    ' 機能       : 機器モデルをセット
    ' 返り値     : 
    '==============================================================================================
    Public Function SetCmbDataMeasMode(ByVal cmbMeasMode As ComboBox, ByVal cmbID As ComboBox) As Boolean

        ' Fills two parallel combo boxes, IDs in cmbID and names in cmbMeasMode, each starting
        ' with a blank entry. Index k in one therefore matches index k in the other and k-1 in
        ' tModeMain. SelectedIndex 0 selects the blank entry. Items are appended, so a second call
        ' duplicates them.
        Dim i As Long
        Dim tModeMain() As clsMeasModeMain.tMeasModeMain
        Dim sErrMsg As String

        Dim bRtn As Boolean

        '内部変数の初期化

        '検索して見つかったレコードを読み込む
        If objDB.MeasModeMain.GetData("ORDER BY ID", tModeMain, sErrMsg) = False Then
            MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
            Exit Function
        End If

        ' An empty table shows a warning (style 48) and returns False.
        If tModeMain Is Nothing Then
            MsgBox(rm.GetString("M1045"), 48, rm.GetString("C2"))
            Exit Function
        End If

        cmbID.Items.Add("")
        cmbMeasMode.Items.Add("")

        For i = 0 To UBound(tModeMain)
            cmbID.Items.Add(tModeMain(i).ID)
            cmbMeasMode.Items.Add(tModeMain(i).ModeName)
        Next i

        'デフォルト値を１にする
        cmbMeasMode.SelectedIndex = 0

        bRtn = True

        Return bRtn

    End Function

    '==============================================================================================
    ' 機能       : 新規患者登録
    ' 返り値     : 
    '==============================================================================================
    Public Function EntryNewPatient(ByRef tPatient As clsPatient.tPatient) As Boolean

        ' Inserts tPatient only when no record has the same KarteNo, then reads it back to copy
        ' the ID assigned by the database. Through ByRef, the caller receives that ID and any
        ' resolved FolderID. Returns False on a duplicate or a database error.
        Dim lngRecNum As Long  '検索レコード数
        Dim sCondition As String

        Dim tTmpPatient() As clsPatient.tPatient
        Dim bRtn As Boolean

        bRtn = False

        Dim iRtn As Integer
        Dim bRetParent As Boolean
        Dim sErrMsg As String

        '検索する
        sCondition = "WHERE KarteNo = '" & Replace(tPatient.KarteNO, "'", "''") & "'"

        ' Single quotes in KarteNO are doubled so the value stays inside the SQL string literal;
        ' for example, O'B becomes O''B.
        If objDB.Patient.CreateRecordSet(sCondition, sErrMsg) = False Then
            MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
            Return False
        End If

        If objDB.Patient.HasRows = True Then
            MsgBox(rm.GetString("M1050"), 48, rm.GetString("C2"))
            objDB.Patient.CloseReader()

            Exit Function
        Else
            objDB.Patient.CloseReader()

            'FolderIDが0の場合ﾙｰﾄに登録
            If tPatient.FolderID = 0 Then
                '第一階層Folder検索
                sCondition = "WHERE ParentID = " & Format(tPatient.FolderID)

                ' FolderID 0 means no folder was chosen, so the first record with ParentID 0 (the
                ' top folder) is used. If there is none, FolderID stays 0.
                If objDB.Folder.CreateRecordSet(sCondition, sErrMsg) = False Then
                    MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
                    objDB.Folder.CloseReader()

                    Exit Function
                End If

                If objDB.Folder.Read Then
                    tPatient.FolderID = objDB.Folder.ID
                End If

                objDB.Folder.CloseReader()
            End If

            'レコードの追加
            If objDB.Patient.InsertRecord(tPatient, sErrMsg) = False Then
                MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
                Exit Function
            End If

            'ノードの更新処理のため
            '↓追加した患者情報を検索する
            If objDB.Patient.GetData("WHERE KarteNo = '" & Replace(tPatient.KarteNO, "'", "''") & "'", tTmpPatient, lngRecNum, sErrMsg) = False Then
                MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
                Return False
            End If

            ' The first record returned is used; KarteNo was checked as unique above, so it is the
            ' one just inserted.
            tPatient.ID = tTmpPatient(0).ID

            bRtn = True

        End If

        Return bRtn

    End Function

    '==============================================================================================
    ' 機能       : 患者情報の存在するフォルダを変更する
    '             [出力]ChgFolderInfo 
    '==============================================================================================
    Public Function ChgFolderInfo(ByVal NewNode As TreeNode, ByVal DstNode As TreeNode) As Boolean

        ' Moves a tree item under DstNode in the database only; the TreeView is not changed here.
        ' Both tags split into kind and ID. A folder source gets the destination ID as its parent
        ' through Folder.UpdateRecord, and any other source is treated as a patient whose FolderID
        ' becomes the destination ID.
        Dim sUpdateParam As String
        Dim bRtn As Boolean
        Dim sErrMsg As String

        bRtn = False

        If NewNode Is Nothing Or DstNode Is Nothing Then
            Exit Function
        End If

        Dim SrcInfo() As String
        Dim DstInfo() As String

        SrcInfo = Split(NewNode.Tag, ":")
        DstInfo = Split(DstNode.Tag, ":")

        '操作用Folderと追加されるフォルダ情報
        If SrcInfo(0) = FOLDER Then 'Folderならﾙｰﾄの書き込み
            If objDB.Folder.UpdateRecord(SrcInfo(1), DstInfo(1), "", sUpdateParam, sErrMsg) = False Then
                MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
                Exit Function
            End If
        Else
            If objDB.Patient.UpdateFolderID(SrcInfo(1), DstInfo(1), sErrMsg) = False Then
                MsgBox(sErrMsg, WM_CLOSE, rm.GetString("C3"))
                Exit Function
            End If
        End If
        
        bRtn = True

        Return bRtn

    End Function

    '==============================================================================================
    ' 機能       : テキスト項目選択
    ' 返り値     : 
    '==============================================================================================
    Public Sub TextSelect(ByVal txtTmp As System.Windows.Forms.TextBox)

        ' Selects the whole text so that typing replaces it; an empty box is left as it is.
        Dim lngPLen As Short

        lngPLen = Len(txtTmp.Text)

        If lngPLen = 0 Then Exit Sub

        With txtTmp
            .SelectionStart = 0
            .SelectionLength = lngPLen
        End With

    End Sub


    Public Sub WriteLogFile(ByVal sWriteMsg As String)

        ' Writes one timestamped line to a per-day file, EvtaLia_yyyyMMdd.log, in _LocalLogPath.
        ' OpenWrite does not truncate, so the Seek to the end is what makes each call append
        ' instead of overwriting the start. The text uses code page 932, and the timestamp
        ' includes hours, minutes and seconds in the current language's order.
        Dim fs As System.IO.FileStream
        Dim sw As System.IO.StreamWriter

        fs = System.IO.File.OpenWrite(_LocalLogPath & "\" & "EvtaLia_" & Format(Now(), "yyyyMMdd") & ".log")
        sw = New System.IO.StreamWriter(fs, System.Text.Encoding.GetEncoding(932))

        sw.BaseStream.Seek(0, IO.SeekOrigin.End)
        sw.WriteLine(ChgDateFormatToString(Now, sLang, sArea, True, True, True) + " " + sWriteMsg)
        sw.Flush()
        sw.Close()

    End Sub

    ''' <summary>
    ''' Resets every row of the active sheet to a white background. On an exception, it shows the
    ''' message and falls out of the function, which then returns False.
    ''' </summary>
    Public Function ChgSprColorWhite(ByVal vasTmp As FpSpread) As Boolean

        Dim nRow As Integer
        Dim rowTmp As Row

        Try
            With vasTmp
                For nRow = 0 To .ActiveSheet.RowCount - 1

                    rowTmp = .ActiveSheet.Rows(nRow)
                    rowTmp.BackColor = Color.White
                Next
            End With
            Return True
        Catch ex As Exception
            MsgBox("modMain:ChgSprColorWhite:" & ex.Message, WM_CLOSE, rm.GetString("C4"))
        End Try

    End Function

    ''' <summary>
    ''' Enables or disables one fixed set of toolbar buttons and menu items together, so they always
    ''' agree. A Nothing form is ignored.
    ''' </summary>
    Public Sub ChgFmMainMenuAndButton(ByVal frmObj As EvtaLia.frmMain, ByVal bMode As Boolean)

        If frmObj Is Nothing Then Exit Sub

        With frmObj
            .tlbButton4.Enabled = bMode
            .tlbButton6.Enabled = bMode
            .tlbButton7.Enabled = bMode
            .tlbButton8.Enabled = bMode
            .tlbButton9.Enabled = bMode
            .mnuItem21.Enabled = bMode
            .mnuItem22.Enabled = bMode
            .mnuItem23.Enabled = bMode
            .mnuItem24.Enabled = bMode
        End With

    End Sub

    ''' <summary>
    ''' Builds one average per clock hour, starting at dtStartAll's hour. For each hour, it sums the
    ''' systolic, diastolic, mean and pulse values of the readings inside it, divides by their count
    ''' and truncates. MeasData of Nothing gives AveData of Nothing. Readings are expected in
    ''' ascending time, because the last element sets the end when nPeriodAll is 0.
    ''' </summary>
    Public Sub CalcAverages(ByVal MeasData() As clsMeasSub.tMeasSub, _
                            ByVal dtStartAll As DateTime, _
                            ByRef AveData() As clsGraphManager.GraphDrawAveData, _
                            ByVal GraphStdVal As clsGraphStdVal.tGraphStdVal, _
                            ByVal ExceptionFlag As Boolean, Optional ByVal nPeriodAll As Integer = 0)

        Dim dtStart As Date
        Dim dtEnd As Date

        Dim i As Integer
        Dim j As Integer
        Dim nCount As Integer = 0
        Dim nWeek As Integer = -1
        Dim nStart As Integer = -1
        Dim nEnd As Integer
        Dim nMap As Integer
        Dim nDia As Integer
        Dim nPulse As Integer
        Dim nSys As Integer


        Try

            '該当期間のデータ数
            If MeasData Is Nothing Then
                AveData = Nothing
                Exit Sub
            End If

            ' Minutes and seconds are removed so that buckets start on the hour; 08:25:40 becomes
            ' 08:00:00. Milliseconds are not cleared.
            dtStart = dtStartAll
            dtStart = DateAdd(DateInterval.Minute, 0 - dtStart.Minute, dtStart)
            dtStart = DateAdd(DateInterval.Second, 0 - dtStart.Second, dtStart)

            ' With nPeriodAll 0, the range ends at the hour after the last reading's hour, so that
            ' hour is included; a last reading at 10:40 gives 11:00. Otherwise the range is
            ' exactly nPeriodAll hours from the truncated start.
            If nPeriodAll = 0 Then
                dtEnd = DateAdd(DateInterval.Hour, 1, MeasData(UBound(MeasData)).MeasDateTime)
                dtEnd = DateAdd(DateInterval.Minute, 0 - dtEnd.Minute, dtEnd)
                dtEnd = DateAdd(DateInterval.Second, 0 - dtEnd.Second, dtEnd)
            Else
                dtEnd = DateAdd(DateInterval.Hour, nPeriodAll, dtStart)
            End If

            ' One element per hour. A start of 08:00 and an end of 11:00 give DateDiff 3 and
            ' AveData(0..2) for hours 8, 9 and 10. Equal start and end give an empty array.
            ReDim AveData(DateDiff(DateInterval.Hour, dtStart, dtEnd) - 1)

            For i = 0 To UBound(AveData)

                With AveData(i)
                    Dim tmp As DateTime

                    tmp = DateAdd(DateInterval.Hour, i, dtStart)
                    ' iTime is the clock hour, so a range crossing midnight runs 22, 23, 0, 1.
                    .iTime = tmp.Hour

                    For j = 0 To MeasData.Length - 1
                        ' Each bucket rescans every reading over the half-open range [start+i h,
                        ' start+i+1 h), so a reading at exactly 09:00 falls only in the 9 o'clock
                        ' bucket.
                        If DateAdd(DateInterval.Hour, i, dtStart) <= MeasData(j).MeasDateTime And MeasData(j).MeasDateTime < DateAdd(DateInterval.Hour, i + 1, dtStart) Then
                            ' Readings marked Exclude are skipped unless ExceptionFlag is True.
                            If MeasData(j).Exclude = False Or ExceptionFlag Then
                                ' ModeKorO chooses which value set counts. Mode 1 takes the O
                                ' values of readings with KorO 2 or 3, and mode 3 takes the K
                                ' values of KorO 1 or 3. Mode 2 prefers O values (KorO 2 or 3) and
                                ' falls back to K when KorO is 1; mode 4 prefers K values (KorO 1
                                ' or 3) and falls back to O when KorO is 2. Any other mode counts
                                ' nothing.
                                Select Case GraphStdVal.ModeKorO
                                    Case 1
                                        If MeasData(j).KorO = 2 Or MeasData(j).KorO = 3 Then
                                            nCount = nCount + 1
                                            nSys = nSys + MeasData(j).OSys
                                            nDia = nDia + MeasData(j).ODia
                                            nMap = nMap + MeasData(j).OMap
                                            nPulse = nPulse + MeasData(j).OPul
                                        End If
                                    Case 3
                                        If MeasData(j).KorO = 1 Or MeasData(j).KorO = 3 Then
                                            nCount = nCount + 1
                                            nSys = nSys + MeasData(j).KSys
                                            nDia = nDia + MeasData(j).KDia
                                            nMap = nMap + MeasData(j).KMap
                                            nPulse = nPulse + MeasData(j).KPul
                                        End If
                                    Case 2
                                        If MeasData(j).KorO = 2 Or MeasData(j).KorO = 3 Then
                                            nCount = nCount + 1
                                            nSys = nSys + MeasData(j).OSys
                                            nDia = nDia + MeasData(j).ODia
                                            nMap = nMap + MeasData(j).OMap
                                            nPulse = nPulse + MeasData(j).OPul
                                        ElseIf MeasData(j).KorO = 1 Then
                                            nCount = nCount + 1
                                            nSys = nSys + MeasData(j).KSys
                                            nDia = nDia + MeasData(j).KDia
                                            nMap = nMap + MeasData(j).KMap
                                            nPulse = nPulse + MeasData(j).KPul
                                        End If
                                    Case 4
                                        If MeasData(j).KorO = 1 Or MeasData(j).KorO = 3 Then
                                            nCount = nCount + 1
                                            nSys = nSys + MeasData(j).KSys
                                            nDia = nDia + MeasData(j).KDia
                                            nMap = nMap + MeasData(j).KMap
                                            nPulse = nPulse + MeasData(j).KPul
                                        ElseIf MeasData(j).KorO = 2 Then
                                            nCount = nCount + 1
                                            nSys = nSys + MeasData(j).OSys
                                            nDia = nDia + MeasData(j).ODia
                                            nMap = nMap + MeasData(j).OMap
                                            nPulse = nPulse + MeasData(j).OPul
                                        End If
                                End Select
                            End If
                        End If
                    Next
                    ' iNum is the number of readings used, and buckets without readings keep zero
                    ' averages. Fix truncates: readings of 121 and 124 sum to 245, and 245/2 =
                    ' 122.5 gives iSYS 122.
                    .iNum = nCount
                    If nCount > 0 Then
                        .iSYS = Fix(nSys / nCount)
                        .iDIA = Fix(nDia / nCount)
                        .iMAP = Fix(nMap / nCount)
                        .iPR = Fix(nPulse / nCount)
                    End If
                    ' The sums are reset so that each hour is averaged on its own.
                    nSys = 0
                    nMap = 0
                    nDia = 0
                    nPulse = 0
                    nCount = 0

                End With

            Next
        Catch ex As Exception
            MsgBox("modMain:calcAverages:" + ex.Message, 48, rm.GetString("C4"))

        End Try

    End Sub

    ''' <summary>
    ''' "TM-2431" is kept only when sLang is JA; every other language gets "TM-2430". All other
    ''' names pass through unchanged.
    ''' </summary>
    Public Function ChgTMName(ByVal sAutoMach As String) As String

        Select Case sAutoMach
            Case "TM-2431"
                Select Case sLang
                    Case JA
                        Return sAutoMach
                    Case Else
                        Return "TM-2430"
                End Select
            Case Else
                Return sAutoMach
        End Select

    End Function

    ''' <summary>
    ''' For the listed TM models, the event code is read as bit flags. Both &amp;H80 and &amp;H10
    ''' set give "Sleep&amp;Manual", &amp;H80 alone gives "Sleep", &amp;H10 alone gives "Manual",
    ''' and neither gives "". The combined test must come first, or "Sleep" would hide it. Example:
    ''' &amp;H95 gives "Sleep&amp;Manual" and &amp;H85 gives "Sleep". "UB-511USB" gives "IHB" only
    ''' for code 1, and every other model gives "".
    ''' </summary>
    Public Function GetEventContent(ByVal sMach As String, ByVal nEventCode As Integer) As String

        GetEventContent = ""

        Select Case sMach
            Case "TM-2431", "TM-2430", "TM2030", "TM2021"
                '測定イベント方式：TM-2431,TM-2030,TM-2021,TM-2430
                If (nEventCode And &H90) = &H90 Then
                    Return "Sleep&Manual"
                ElseIf (nEventCode And &H80) = &H80 Then
                    Return "Sleep"
                ElseIf (nEventCode And &H10) = &H10 Then
                    Return "Manual"
                End If
            Case "UB-511USB"
                Return IIf(nEventCode = 1, "IHB", "")
            Case "UA-767PC"
                Return ""
            Case Else
                Return ""
        End Select

    End Function

    Public Function GetErrText(ByVal nErrCode As Integer) As String

        ' Looks up the resource "E" plus the code padded to two digits: 7 gives "E07" and 123
        ' gives "E123". ResourceManager returns Nothing for a missing name.
        Return rm.GetString("E" & nErrCode.ToString("00"))

    End Function

    ''' <summary>
    ''' Resource L9999 is returned only for English with an area other than US. US English and every
    ''' other language get L2164.
    ''' </summary>
    Public Function ChgDateFormatNo(ByVal sLang As String, ByVal sArea As String) As String

        Select Case sLang
            Case EN
                Select Case sArea
                    Case US
                        Return rm.GetString("L2164")
                    Case Else
                        Return rm.GetString("L9999")
                End Select
            Case Else
                Return rm.GetString("L2164")
        End Select

    End Function

    ''' <summary>
    ''' Looks up ExeName under the machine-wide App Paths registry key, opened read-only, and
    ''' returns that key's "Path" value. A blank name or a missing key gives "".
    ''' </summary>
    Public Function GetFullPath(ByVal ExeName As String) As String
        If ExeName.Trim = "" Then
            Return ""
        End If

        Dim reg As Microsoft.Win32.RegistryKey = _
            Microsoft.Win32.Registry.LocalMachine.OpenSubKey( _
                "SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\" & _
                ExeName, _
                False)
        If reg Is Nothing Then
            Return ""
        End If

        Dim result As String = CStr(reg.GetValue("Path"))

        reg.Close()

        Return result
    End Function

    ''' <summary>
    ''' A DateDiff in years counts calendar-year boundaries, so one is subtracted when this year's
    ''' birthday, compared as month*100+day, is still ahead. Example: a birthday of 0315 with today
    ''' at 0314 compares 315 &gt; 314 and gives one less; on 0315 itself the full difference counts.
    ''' A birthday on 29 February counts from 1 March in non-leap years.
    ''' </summary>
    Public Function CalAge(ByVal dtBirth As DateTime, ByVal dtNow As DateTime) As Long

        If (dtBirth.Month * 100 + dtBirth.Day) <= (dtNow.Month * 100 + dtNow.Day) Then
            Return DateDiff(DateInterval.Year, dtBirth, dtNow)
        Else
            Return DateDiff(DateInterval.Year, dtBirth, dtNow) - 1
        End If

    End Function

    ''' <summary>
    ''' Assembles the parts in the order the language's format expects and parses them exactly. Each
    ''' part must therefore already have its full width: two digits for month, day and time parts,
    ''' and four for the year. A month of "3" throws FormatException. EN with an area other than US
    ''' or UK, or a language without a branch, returns the default Date.
    ''' </summary>
    Public Function ChgPartDataToDate(ByVal sLang As String, _
                                      ByVal sArea As String, _
                                      ByVal yyyy As String, _
                                      ByVal mm As String, _
                                      ByVal dd As String, _
                                      ByVal hh As String, _
                                      ByVal nn As String, _
                                      ByVal ss As String) As Date

        Dim strVal As String
        Dim dtVal As Date
        Dim strLang As String
        Dim sTarget As String
        Dim ci As System.Globalization.CultureInfo

        ' The culture name is lang-area, or the language alone when sArea is empty; a name the
        ' CultureInfo constructor does not know throws.
        strLang = sLang & IIf(sArea <> "", "-" & sArea, "")
        ci = New System.Globalization.CultureInfo(strLang, True)

        Select Case sLang
            Case JA
                strVal = yyyy & "/" & mm & "/" & dd & " " & hh & ":" & nn & ":" & ss
                sTarget = "yyyy/MM/dd HH:mm:ss"
                dtVal = DateTime.ParseExact(strVal, sTarget, ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
            Case EN
                Select Case sArea
                    Case US
                        strVal = mm & "-" & dd & "-" & yyyy & " " & hh & ":" & nn & ":" & ss
                        sTarget = "MM-dd-yyyy HH:mm:ss"
                        dtVal = DateTime.ParseExact(strVal, sTarget, ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
                    Case UK
                        strVal = dd & "-" & mm & "-" & yyyy & " " & hh & ":" & nn & ":" & ss
                        sTarget = "dd-MM-yyyy HH:mm:ss"
                        dtVal = DateTime.ParseExact(strVal, sTarget, ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
                End Select
            Case FR, ES, RU
                strVal = dd & "-" & mm & "-" & yyyy & " " & hh & ":" & nn & ":" & ss
                sTarget = "dd-MM-yyyy HH:mm:ss"
                dtVal = DateTime.ParseExact(strVal, sTarget, ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
            Case ZH
                strVal = yyyy & "-" & mm & "-" & dd & " " & hh & ":" & nn & ":" & ss
                sTarget = "yyyy-MM-dd HH:mm:ss"
                dtVal = DateTime.ParseExact(strVal, sTarget, ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
        End Select

        Return dtVal

    End Function

    ''' <summary>
    ''' Builds "MM/dd/yyyy HH:mm" by hand, whatever the current culture; bHaveSS adds ":ss".
    ''' Example: month 3, day 7 and time 14:05:09 give "03/07/&lt;year&gt; 14:05". Years below 1000
    ''' are padded to four digits.
    ''' </summary>
    Public Function ChgDateFormat(ByVal dtTmp As DateTime, Optional ByVal bHaveSS As Boolean = False) As String

        'グラフ表示のスピードアップ
        Dim sVal As String

        sVal = dtTmp.Month.ToString("00") & "/" & _
               dtTmp.Day.ToString("00") & "/" & _
               dtTmp.Year.ToString("0000") & " " & _
               dtTmp.Hour.ToString("00") & ":" & _
               dtTmp.Minute.ToString("00")

        If bHaveSS Then
            sVal = sVal & ":" & dtTmp.Second.ToString("00")
        End If

        Return sVal

    End Function

    ''' <summary>
    ''' Uses the same date layout as ChgDateFormat, but the time is always "00:00" (with ":00" added
    ''' when bHaveSS), whatever dtTmp's time is.
    ''' </summary>
    Public Function ChgDateFormat2(ByVal dtTmp As DateTime, Optional ByVal bHaveSS As Boolean = False) As String

        Dim sVal As String

        sVal = dtTmp.Month.ToString("00") & "/" & _
               dtTmp.Day.ToString("00") & "/" & _
               dtTmp.Year.ToString("0000") & " " & _
               "00:00"

        If bHaveSS Then
            sVal = sVal & ":00"
        End If

        Return sVal

    End Function

    ''' <summary>
    ''' The date order follows the language: JA "yyyy/MM/dd", EN-US "MM-dd-yyyy", EN-UK and FR/ES/RU
    ''' "dd-MM-yyyy", and ZH "yyyy-MM-dd". The time part is built from the three flags and appended
    ''' after a space only when it is not empty. Minutes and seconds each carry their own leading
    ''' ":", so bmm without bHH yields " :05". Unlisted languages, and EN with another area, return
    ''' Nothing.
    ''' </summary>
    Public Function ChgDateFormatToString(ByVal dtTmp As DateTime, ByVal sLang As String, ByVal sArea As String, Optional ByVal bHH As Boolean = False, Optional ByVal bmm As Boolean = False, Optional ByVal bss As Boolean = False) As String

        Dim sVal As String
        Dim sVal2 As String

        sVal2 = IIf(bHH, dtTmp.Hour.ToString("00"), "") & IIf(bmm, ":" & dtTmp.Minute.ToString("00"), "") & IIf(bss, ":" & dtTmp.Second.ToString("00"), "")
        Select Case sLang
            Case JA
                sVal = dtTmp.Year.ToString("0000") & "/" & dtTmp.Month.ToString("00") & "/" & dtTmp.Day.ToString("00") & IIf(sVal2 = "", "", " " & sVal2)
            Case EN
                Select Case sArea
                    Case US
                        sVal = dtTmp.Month.ToString("00") & "-" & dtTmp.Day.ToString("00") & "-" & dtTmp.Year.ToString("0000") & IIf(sVal2 = "", "", " " & sVal2)
                    Case UK
                        sVal = dtTmp.Day.ToString("00") & "-" & dtTmp.Month.ToString("00") & "-" & dtTmp.Year.ToString("0000") & IIf(sVal2 = "", "", " " & sVal2)
                End Select
            Case FR, ES, RU
                sVal = dtTmp.Day.ToString("00") & "-" & dtTmp.Month.ToString("00") & "-" & dtTmp.Year.ToString("0000") & IIf(sVal2 = "", "", " " & sVal2)
            Case ZH
                sVal = dtTmp.Year.ToString("0000") & "-" & dtTmp.Month.ToString("00") & "-" & dtTmp.Day.ToString("00") & IIf(sVal2 = "", "", " " & sVal2)
        End Select

        Return sVal

    End Function

    ''' <summary>
    ''' Works like ChgDateFormatToString, but with "/" separators and with ZH sharing the JA order
    ''' "yyyy/MM/dd". This slash layout is the one ChgDateFormatToDate2 splits on.
    ''' </summary>
    Public Function ChgDateFormatToStringForFile(ByVal dtTmp As DateTime, ByVal sLang As String, ByVal sArea As String, Optional ByVal bHH As Boolean = False, Optional ByVal bmm As Boolean = False, Optional ByVal bss As Boolean = False) As String

        Dim sVal As String
        Dim sVal2 As String

        sVal2 = IIf(bHH, dtTmp.Hour.ToString("00"), "") & IIf(bmm, ":" & dtTmp.Minute.ToString("00"), "") & IIf(bss, ":" & dtTmp.Second.ToString("00"), "")
        Select Case sLang
            Case JA, ZH
                sVal = dtTmp.Year.ToString("0000") & "/" & dtTmp.Month.ToString("00") & "/" & dtTmp.Day.ToString("00") & IIf(sVal2 = "", "", " " & sVal2)

            Case EN
                Select Case sArea
                    Case US
                        sVal = dtTmp.Month.ToString("00") & "/" & dtTmp.Day.ToString("00") & "/" & dtTmp.Year.ToString("0000") & IIf(sVal2 = "", "", " " & sVal2)
                    Case UK
                        sVal = dtTmp.Day.ToString("00") & "/" & dtTmp.Month.ToString("00") & "/" & dtTmp.Year.ToString("0000") & IIf(sVal2 = "", "", " " & sVal2)
                End Select
            Case FR, ES, RU
                sVal = dtTmp.Day.ToString("00") & "/" & dtTmp.Month.ToString("00") & "/" & dtTmp.Year.ToString("0000") & IIf(sVal2 = "", "", " " & sVal2)

        End Select

        Return sVal

    End Function

    ''' <summary>
    ''' Always includes "HH:mm", and ":ss" when bHaveSS is set; the date order and separators match
    ''' ChgDateFormatToString. With seconds, its output is exactly the layout ChgDateFormatToDate
    ''' parses back.
    ''' </summary>
    Public Function ChgDateFormatToString2(ByVal dtTmp As DateTime, ByVal sLang As String, ByVal sArea As String, Optional ByVal bHaveSS As Boolean = False) As String

        Dim strRtn As String

        Select Case sLang
            Case JA
                strRtn = dtTmp.Year.ToString("0000") & "/" & dtTmp.Month.ToString("00") & "/" & dtTmp.Day.ToString("00") & " " & dtTmp.Hour.ToString("00") & ":" & dtTmp.Minute.ToString("00") & IIf(bHaveSS, ":" & dtTmp.Second.ToString("00"), "")

            Case EN
                Select Case sArea
                    Case US
                        strRtn = dtTmp.Month.ToString("00") & "-" & dtTmp.Day.ToString("00") & "-" & dtTmp.Year.ToString("0000") & " " & dtTmp.Hour.ToString("00") & ":" & dtTmp.Minute.ToString("00") & IIf(bHaveSS, ":" & dtTmp.Second.ToString("00"), "")
                    Case UK
                        strRtn = dtTmp.Day.ToString("00") & "-" & dtTmp.Month.ToString("00") & "-" & dtTmp.Year.ToString("0000") & " " & dtTmp.Hour.ToString("00") & ":" & dtTmp.Minute.ToString("00") & IIf(bHaveSS, ":" & dtTmp.Second.ToString("00"), "")
                End Select

            Case FR, ES, RU
                strRtn = dtTmp.Day.ToString("00") & "-" & dtTmp.Month.ToString("00") & "-" & dtTmp.Year.ToString("0000") & " " & dtTmp.Hour.ToString("00") & ":" & dtTmp.Minute.ToString("00") & IIf(bHaveSS, ":" & dtTmp.Second.ToString("00"), "")

            Case ZH
                strRtn = dtTmp.Year.ToString("0000") & "-" & dtTmp.Month.ToString("00") & "-" & dtTmp.Day.ToString("00") & " " & dtTmp.Hour.ToString("00") & ":" & dtTmp.Minute.ToString("00") & IIf(bHaveSS, ":" & dtTmp.Second.ToString("00"), "")

        End Select

        Return strRtn

    End Function

    ''' <summary>
    ''' Parses exactly the ChgDateFormatToString2 layout with seconds; a string without seconds or
    ''' with other separators throws FormatException. EN with an area other than US or UK, or an
    ''' unlisted language, returns the default Date.
    ''' </summary>
    Public Function ChgDateFormatToDate(ByVal sVal As String, ByVal sLang As String, ByVal sArea As String) As DateTime

        Dim dtVal As Date
        Dim strLang As String
        Dim ci As System.Globalization.CultureInfo

        strLang = sLang & IIf(sArea <> "", "-" & sArea, "")
        ci = New System.Globalization.CultureInfo(strLang, True)

        Select Case sLang
            Case JA
                dtVal = DateTime.ParseExact(sVal, "yyyy/MM/dd HH:mm:ss", ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
            Case EN
                Select Case sArea
                    Case US
                        dtVal = DateTime.ParseExact(sVal, "MM-dd-yyyy HH:mm:ss", ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
                    Case UK
                        dtVal = DateTime.ParseExact(sVal, "dd-MM-yyyy HH:mm:ss", ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
                End Select
            Case FR, ES, RU
                dtVal = DateTime.ParseExact(sVal, "dd-MM-yyyy HH:mm:ss", ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
            Case ZH
                dtVal = DateTime.ParseExact(sVal, "yyyy-MM-dd HH:mm:ss", ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
        End Select

        Return dtVal

    End Function

    ''' <summary>
    ''' Parses the slash layout of ChgDateFormatToStringForFile by arithmetic instead of ParseExact.
    ''' Starting from the DateTime default (year 1, month 1, day 1), it adds year-1, month-1 and
    ''' day-1, then the hours, minutes and seconds. Since the day is added as an offset, overflow
    ''' rolls forward instead of failing: day 31 in a 30-day month lands on the 1st of the next
    ''' month.
    ''' </summary>
    Public Function ChgDateFormatToDate2(ByVal sVal As String, ByVal sLang As String, ByVal sArea As String, Optional ByVal bNotHasTime As Boolean = False) As DateTime

        Dim DateVal As Date
        Dim DateTmp As Date
        Dim sDateParm() As String
        Dim sTimeParm() As String

        Dim sTmp() As String

        sTmp = Split(sVal, " ")

        If sTmp Is Nothing Then Exit Function

        sDateParm = Split(sTmp(0), "/")

        If sDateParm Is Nothing Then Exit Function

        ' With bNotHasTime False, the value needs a space followed by a time with three
        ' ":"-separated fields, or the indexing throws. Val turns any part that is not numeric
        ' into 0.
        If bNotHasTime = False Then
            sTimeParm = Split(sTmp(1), ":")
            If sTimeParm Is Nothing Then Exit Function
        End If

        Select Case sLang
            Case JA, ZH
                DateTmp = DateTmp.AddYears(Val(sDateParm(0)) - 1)
                DateTmp = DateTmp.AddMonths(Val(sDateParm(1)) - 1)
                DateTmp = DateTmp.AddDays(Val(sDateParm(2)) - 1)
            Case EN
                Select Case sArea
                    Case US
                        DateTmp = DateTmp.AddYears(Val(sDateParm(2)) - 1)
                        DateTmp = DateTmp.AddMonths(Val(sDateParm(0)) - 1)
                        DateTmp = DateTmp.AddDays(Val(sDateParm(1)) - 1)
                    Case UK
                        DateTmp = DateTmp.AddYears(Val(sDateParm(2)) - 1)
                        DateTmp = DateTmp.AddMonths(Val(sDateParm(1)) - 1)
                        DateTmp = DateTmp.AddDays(Val(sDateParm(0)) - 1)
                End Select
            Case FR, ES, RU
                DateTmp = DateTmp.AddYears(Val(sDateParm(2)) - 1)
                DateTmp = DateTmp.AddMonths(Val(sDateParm(1)) - 1)
                DateTmp = DateTmp.AddDays(Val(sDateParm(0)) - 1)
        End Select

        If bNotHasTime = False Then
            DateTmp = DateTmp.AddHours(Val(sTimeParm(0)))
            DateTmp = DateTmp.AddMinutes(Val(sTimeParm(1)))
            DateTmp = DateTmp.AddSeconds(Val(sTimeParm(2)))
        End If

        DateVal = DateTmp

        Return DateVal

    End Function

    ''' <summary>
    ''' A depth-first search that returns, through nodeFind, the first node whose tag ID equals
    ''' sPatientID. Only "Folder" tags are searched into; every other node counts as a patient
    ''' whatever its prefix. nodeFind is left unchanged when nothing matches.
    ''' </summary>
    Public Function SearchTreeNodeByPatientID(ByVal trvNode As TreeNode, ByVal sPatientID As String, ByRef nodeFind As TreeNode) As Boolean

        Dim node As TreeNode
        Dim strTmp() As String
        Dim bRtn As Boolean

        bRtn = False

        For Each node In trvNode.Nodes
            strTmp = Split(node.Tag, ":")
            If strTmp(0) = FOLDER Then 'Folderなら再帰検索
                If SearchTreeNodeByPatientID(node, sPatientID, nodeFind) = False Then Continue For
                bRtn = True
                Exit For
            Else
                If sPatientID = strTmp(1) Then
                    nodeFind = node
                    bRtn = True
                    Exit For
                End If
            End If
        Next node

        Return bRtn

    End Function

    ''' <summary>
    ''' Joins the IDs into one OR clause: {"3","5"} gives "WHERE (ID = 3 OR ID = 5)", and Nothing
    ''' gives "". The values are inserted unquoted, so they must be numeric text.
    ''' </summary>
    Public Function MakeConditionMain(ByVal sID() As String) As String

        Dim i As Integer
        Dim lngRtn As String

        lngRtn = ""

        If sID Is Nothing = False Then

            For i = 0 To UBound(sID)
                If i = 0 Then
                    lngRtn = "WHERE (ID = " & sID(i)
                Else
                    lngRtn = lngRtn & " OR ID = " & sID(i)
                End If
            Next

            lngRtn = lngRtn & ")"
        End If

        Return lngRtn

    End Function

    ''' <summary>
    ''' Uses the same construction on the MeasureID column: {"7"} gives "WHERE (MeasureID = 7)".
    ''' </summary>
    Public Function MakeConditionForSub(ByVal sMeasureID() As String) As String

        Dim i As Integer
        Dim lngRtn As String

        lngRtn = ""

        If sMeasureID Is Nothing = False Then

            For i = 0 To UBound(sMeasureID)
                If i = 0 Then
                    lngRtn = "WHERE (MeasureID = " & sMeasureID(i)
                Else
                    lngRtn = lngRtn & " OR MeasureID = " & sMeasureID(i)
                End If
            Next

            lngRtn = lngRtn & ")"
        End If

        Return lngRtn

    End Function

#Region "特殊フォルダパスを取得する （Public）"

    '**********************************************************************
    ' 処理概要：特殊フォルダパスを取得する
    '   　引数：nfolder 特殊フォルダの種類 （Public）
    ' 　戻り値：特殊フォルダパス
    '**********************************************************************
    Public Function GetSpecialPath(ByVal nfolder As Integer) As String

        ' The builder starts empty, so a failed lookup returns "". nfolder is taken as an
        ' Environment.SpecialFolder value, the folder is never created (fcreate 0), and the return
        ' code goes unused.
        Dim Ret As Integer
        Dim sPath As New System.Text.StringBuilder(255)
        Dim copts As Object = Nothing  'HWnd

        '★ローカル変数 copts を IntPtr.Zero で初期化
        If copts Is Nothing Then
            copts = Activator.CreateInstance(GetType(IntPtr))
        End If

        Ret = SHGetSpecialFolderPath(DirectCast(copts, IntPtr), sPath, nfolder, 0)

        Return sPath.ToString

    End Function

#End Region

#Region "iniファイルから指定設定を読み込む （Public）"

    '**********************************************************************
    ' 処理概要：iniファイルから指定設定を読み込む
    '   　引数: sIniFile  → 読み込むiniファイル （Public）
    '           sSectionName → セクション名（Public）
    '           sKeyName → キー名（Public）
    ' 　戻り値：読み込んだ結果
    '**********************************************************************
    Public Function ReadIni(ByVal sIniFile As String, ByVal sSectionName As String, ByVal sKeyName As String) As String

        ' Follows the API call pattern: a 1024-character buffer of Chr(0) is passed, so values
        ' longer than 1023 characters are cut, and the text before the first Chr(0) is returned. A
        ' missing file returns "" before any parsing, and a missing key also gives "" because the
        ' default is empty.
        Dim lngRet As Integer
        Dim strLng As Integer
        Dim strTmp As String
        Dim strDft As String
        Dim strRtn As String

        Try
            If Dir(sIniFile) = "" Then
                Return ""
            End If

            strRtn = ""
            strRtn = strRtn.PadLeft(1024, Chr(0))    ' 初期化
            strLng = Len(strRtn)
            strDft = ""

            lngRet = GetPrivateProfileString(sSectionName, sKeyName, strDft, strRtn, strLng, sIniFile)
            ' GetPrivateProfileString always leaves at least one Chr(0) after the value, so InStr
            ' is at least 1 and Left never gets a negative length.
            strTmp = Left(strRtn, InStr(strRtn, Chr(0)) - 1)

            Return strTmp

        Catch ex As Exception
            MsgBox(ex.Message(), 48, "エラー発生")
            Return ""
        End Try

    End Function

#End Region

#Region "iniファイルに設定を書き込む （Public）"

    '**********************************************************************
    ' 処理概要：iniファイルに設定を書き込む
    '   　引数: sIniFile  → 読み込むiniファイル （Public）
    '           sSectionName → セクション名（Public）
    '           sKeyName → キー名（Public）
    '           sData → 書き込むデータ（Public）
    ' 　戻り値：書き込み成否
    '**********************************************************************
    Public Function WriteIni(ByVal sIniFile As String, ByVal sSectionName As String, _
                           ByVal sKeyName As String, ByVal sData As String) As Boolean

        ' Returns True once the whole file has been rewritten with the key set, creating the
        ' section and key when missing. A failed write gives False.
        Dim lngRet As Integer

        Try
            lngRet = WritePrivateProfileString(sSectionName, sKeyName, sData, sIniFile)

            If lngRet = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

#Region "ログイン中を検知する (Private)"

    '**********************************************************************
    ' 処理概要：ログイン中を検知する
    '   　引数: なし (Private)
    ' 　戻り値：True  → OK、False  → NG
    '**********************************************************************
    Friend Function PrevInstance() As Boolean
        ' Returns True when another instance is running. The lock file in the log folder is opened
        ' shared and its first byte is locked, so a second process gets an IOException from Lock.
        ' _Lock stays open in the module field, which holds the lock until the process ends. The
        ' mutex name has no Global\ prefix, so on Windows that test is per session. This must run
        ' after _LocalLogPath is set.
        _Lock = New IO.FileStream(_LocalLogPath & "\EvtaLia.lock", IO.FileMode.OpenOrCreate, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite)
        Try
            _Lock.Lock(0, 1)
        Catch ex As IO.IOException
            Return True
        End Try
        Return Not _Mutex.WaitOne(0, False)
    End Function

#End Region

#Region "プロパティ"

    Public WriteOnly Property CancelPause() As Object
        Set(ByVal Value As Object)
            ' Any assigned value is converted to Boolean and stored in bStart; assigning True
            ' releases Main's splash wait loop.
            bStart = Value
        End Set
    End Property

    Public WriteOnly Property ExitProc() As Object
        Set(ByVal Value As Object)
            ' Stores the assigned value, converted to Boolean, in bExit.
            bExit = Value
        End Set
    End Property

    Public WriteOnly Property SetCulture() As Object
        Set(ByVal Value As Object)
            ' Changes the UI culture of the calling thread only, so it must be set from the UI
            ' thread to affect the forms. A value that is not a CultureInfo throws
            ' InvalidCastException.
            System.Threading.Thread.CurrentThread.CurrentUICulture = CType(Value, System.Globalization.CultureInfo)
        End Set
    End Property

#End Region

End Module
