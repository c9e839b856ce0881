Partial Class frmSndData
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Private TabPageManager As clsTabPageManager
    Private lnPageNo As Long
    Private lnPageMax As Long
    Private tndTemp As System.Windows.Forms.TreeNode
    Private sAutoMach As String = ""
    Private tTimeSet As CommABPM.clsABPM.tTimeSet
    Private tTimeSetClr As CommABPM.clsABPM.tTimeSet
    Private bActMode As Boolean
    Private bErrDiff As Boolean
    Private bEnterKey As Boolean

    Private WithEvents mABPM As CommABPM.clsABPM
    Private WithEvents Combo As FarPoint.Win.FpCombo = New FarPoint.Win.FpCombo()

    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents picCheck2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblProgress2 As System.Windows.Forms.Label
    Friend WithEvents picCheck1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblProgress1 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents tabCntMain As System.Windows.Forms.TabControl
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents imgLstTree As System.Windows.Forms.ImageList
    Friend WithEvents lblFix8 As System.Windows.Forms.Label
    Friend WithEvents lblFix7 As System.Windows.Forms.Label
    Friend WithEvents lblFix6 As System.Windows.Forms.Label
    Friend WithEvents txtKarte As System.Windows.Forms.TextBox
    Friend WithEvents lblFix10 As System.Windows.Forms.Label
    Friend WithEvents lblFix9 As System.Windows.Forms.Label
    Friend WithEvents lblFix16 As System.Windows.Forms.Label
    Friend WithEvents lblFix15 As System.Windows.Forms.Label
    Friend WithEvents lblFix12 As System.Windows.Forms.Label
    Friend WithEvents lblFix14 As System.Windows.Forms.Label
    Friend WithEvents lblFix13 As System.Windows.Forms.Label
    Friend WithEvents dtpBirth As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblIDNew As System.Windows.Forms.Label
    Friend WithEvents cmbBuzzer As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDisp As System.Windows.Forms.ComboBox
    Friend WithEvents lblFix23 As System.Windows.Forms.Label
    Friend WithEvents btnSndCancel2 As System.Windows.Forms.Button
    Friend WithEvents cmbID As System.Windows.Forms.ComboBox
    Friend WithEvents btnSndRetry2 As System.Windows.Forms.Button
    Friend WithEvents lblFix22 As System.Windows.Forms.Label
    Friend WithEvents cmbCuffSize As System.Windows.Forms.ComboBox
    Friend WithEvents picImage2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblStatus2 As System.Windows.Forms.Label
    Friend WithEvents btnSndRetry As System.Windows.Forms.Button
    Friend WithEvents vasTimeSet1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents btnSndCancel As System.Windows.Forms.Button
    Friend WithEvents txtMach As System.Windows.Forms.TextBox
    Friend WithEvents vasTimeSet1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents picCheck6 As System.Windows.Forms.PictureBox
    Friend WithEvents lblProgress6 As System.Windows.Forms.Label
    Friend WithEvents lblFix21 As System.Windows.Forms.Label
    Friend WithEvents cmbTime As System.Windows.Forms.ComboBox
    Friend WithEvents btnSaveCancel As System.Windows.Forms.Button
    Friend WithEvents lblMeasDetail1 As System.Windows.Forms.Label
    Friend WithEvents cmbMeasMode As System.Windows.Forms.ComboBox
    Friend WithEvents vasTimeSet2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents rdBtnMode2 As System.Windows.Forms.RadioButton
    Friend WithEvents txtNameFirst As System.Windows.Forms.TextBox
    Friend WithEvents lblFix11 As System.Windows.Forms.Label
    Friend WithEvents txtNameLast As System.Windows.Forms.TextBox
    Friend WithEvents rdBtnMode3 As System.Windows.Forms.RadioButton
    Friend WithEvents lblMeasDetail2 As System.Windows.Forms.Label
    Friend WithEvents lblMeasDetail3 As System.Windows.Forms.Label
    Friend WithEvents grpBoxFree As System.Windows.Forms.GroupBox
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblProgress5 As System.Windows.Forms.Label
    Friend WithEvents lblProgress4 As System.Windows.Forms.Label
    Friend WithEvents picCheck5 As System.Windows.Forms.PictureBox
    Friend WithEvents picCheck4 As System.Windows.Forms.PictureBox
    Friend WithEvents lstMemo As System.Windows.Forms.ListBox
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents btnNewEntry As System.Windows.Forms.Button
    Friend WithEvents rdBtnMode1 As System.Windows.Forms.RadioButton
    Friend WithEvents cmbSex As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cmbMeasID As System.Windows.Forms.ComboBox
    Friend WithEvents txtRecorderID As System.Windows.Forms.TextBox
    Friend WithEvents lblProgress3 As System.Windows.Forms.Label
    Friend WithEvents cmbClear As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblFix17 As System.Windows.Forms.Label
    Friend WithEvents cmbFirstPrs As System.Windows.Forms.ComboBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnNewEntryCancel As System.Windows.Forms.Button
    Friend WithEvents lblFirstMsg As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkUseMode As System.Windows.Forms.CheckBox
    Friend WithEvents picCheck3 As System.Windows.Forms.PictureBox
    Friend WithEvents vasTimeSet2_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
