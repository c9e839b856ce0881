' Registers a new patient from a small entry form holding a chart number, last and first name, sex
' and birthday. On load the fields are reset through InitControls, and the entry button is
' disabled for users whose Authority is below 20. The entry handler asks for confirmation, runs
' ChkNewEntry, rejects a chart number that already exists, and inserts the record into the folder
' set through SetFolderID. It then resets the fields and asks the patient display form to refresh
' that folder's tree. Closing the window from its system close command first asks for
' confirmation.
Option Strict Off
Option Explicit On
Public Class frmEntryPatientSimple
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Target folder for new patients; it stays 0 unless SetFolderID is assigned before Entry is
    ''' pressed.
    ''' </summary>
    Private nFolderID As Integer
#Region " Windows Form デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public WriteOnly Property SetFolderID() As Object
        Set(ByVal Value As Object)
            ' With Option Strict Off, the Object converts to Integer implicitly, and a value that
            ' cannot convert throws here.
            nFolderID = Value
        End Set
    End Property

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' &H112 is WM_SYSCOMMAND and &HF060 is SC_CLOSE, so only the title-bar close button,
        ' Alt+F4 or the system menu Close reach this prompt; Me.Close from btnExit does not.
        If m.Msg = &H112 And m.WParam.ToInt32() = &HF060 Then
            If MsgBox(rm.GetString("M1033"), MsgBoxStyle.OKCancel + MsgBoxStyle.Question, rm.GetString("C1")) = MsgBoxResult.Cancel Then
                ' Returning without calling MyBase.WndProc swallows the message, so the form stays
                ' open.
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub

#End Region

    Private Sub frmEntryPatientSimple_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitControls()
        If Authority < 20 Then
            btnEntry.Enabled = False
        End If
    End Sub

    Private Sub frmEntryPatientSimple_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        fmEntryPatientSimple = Nothing
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub


    Private Sub btnEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEntry.Click
        If MsgBox(rm.GetString("M1048"), MsgBoxStyle.OKCancel + MsgBoxStyle.Question, rm.GetString("C1")) = MsgBoxResult.Cancel Then Exit Sub
        If Not ChkNewEntry() Then Exit Sub
        Dim msg As String
        '登録先フォルダの確定
        If objDB.Folder.CreateRecordSet("WHERE ParentID = 0", msg) = False Then
            MsgBox(msg, MsgBoxStyle.Critical, rm.GetString("C4")) 'エラー
            Exit Sub
        End If
        Do While objDB.Folder.Read("")
            Dim CreateID As Long = objDB.Folder.ID
        Loop
        objDB.Folder.CloseReader("")
        ' カルテ№の存在チェック
        If objDB.Patient.CreateRecordSet("WHERE KarteNo = '" & txtKarte.Text.Trim.Replace("'", "''") & "'", msg) = False Then
            MsgBox(msg, MsgBoxStyle.Critical, rm.GetString("C4")) 'エラー
            Exit Sub
        End If
        ' One Read is enough because HasRows reports whether any row matched, and the reader is
        ' closed on both the duplicate path and the normal path before the insert.
        objDB.Patient.Read("")
        If objDB.Patient.HasRows = True Then    'すでに同一カルテ№が登録されいてる
            MsgBox(rm.GetString("M1010"), MsgBoxStyle.Critical, rm.GetString("C4"))
            txtKarte.Focus()
            objDB.Patient.CloseReader("")
            Exit Sub
        End If
        objDB.Patient.CloseReader("")
        Dim PatientData As ControlDB.clsPatient.tPatient
        With PatientData
            .KarteNO = txtKarte.Text
            .FolderID = nFolderID
            .LastName = txtLastName.Text
            .FirstName = txtFirstName.Text
            ' Sex is stored as the combo index, so the item order in cmbSex defines the stored
            ' codes.
            .Sex = cmbSex.SelectedIndex
            .Birthday = dtpBirth.Value
            '********* Add Start 2004/03/30 *********
            .Exclude = True
            '********** Add End 2004/03/30 *********
        End With
        '患者の登録
        If objDB.Patient.InsertRecord(PatientData, msg) = False Then
            MsgBox(msg, MsgBoxStyle.Critical, rm.GetString("C4")) 'エラー
            Exit Sub
        End If
        'CASSIOFolderをRefresh
        InitControls()
        ' The folder tree is refreshed with the folder ID passed as a string.
        fmDspPatient.RefreshTrvGroup(nFolderID.ToString, True)
    End Sub

    ' 概要 : 新規登録項目が全て入力されているかを調べる
    ' 戻り値: 呼び出し元に返す値
    Private Function ChkNewEntry() As Boolean
        ' Fields are checked in the order chart number, last name, first name. The first empty one
        ' stops the check and gets focus, and because of trimming, "  " counts as empty.
        If txtKarte.Text.Trim = "" Then
            MsgBox(rm.GetString("M1063"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            txtKarte.Focus()
            Return False
        End If
        If txtLastName.Text.Trim = "" Then
            MsgBox(rm.GetString("M1063"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            txtLastName.Focus()
            Return False
        End If
        If txtFirstName.Text.Trim = "" Then
            MsgBox(rm.GetString("M1063"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            txtFirstName.Focus()
            Return False
        End If
        Return True
    End Function


    ' 概要 : 画面項目を初期化する
    ' 戻り値: 呼び出し元に返す値
    Private Function InitControls() As Boolean
        ' The result is True only once all fields are reset; the calls in this file ignore it.
        InitControls = False
        '**** 26.04.2004 ADD START (frmEntryPatientSimpleにおける性別の初期値異常修正) ****
        txtKarte.Text = ""
        txtLastName.Text = ""
        txtFirstName.Text = ""
        cmbSex.SelectedIndex = 0
        '**** 26.04.2004 ADD END (frmEntryPatientSimpleにおける性別の初期値異常修正) ****
        dtpBirth.Format = DateTimePickerFormat.Custom
        ' The picker format follows the language and area settings, and the value starts at
        ' FIXDATE, so an untouched picker saves FIXDATE as the birthday.
        dtpBirth.CustomFormat = ChgDateFormatNo(sLang, sArea)
        dtpBirth.Value = FIXDATE
        InitControls = True
    End Function
End Class
