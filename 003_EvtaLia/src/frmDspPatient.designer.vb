Partial Public Class frmDspPatient
    Inherits System.Windows.Forms.Form

#Region "ｺﾝﾎﾟｰﾈﾝﾄ変数宣言"
    Friend WithEvents tlbBtnTree1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnTree2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGsel0 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGsel1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnGsel2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnTree3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents pnlBtns As System.Windows.Forms.Panel
    Friend WithEvents trvGroup As System.Windows.Forms.TreeView
    Friend WithEvents pnlSprds As System.Windows.Forms.Panel
    Friend WithEvents txtKarte As System.Windows.Forms.TextBox
    Friend WithEvents cmbBuzzer As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDisp As System.Windows.Forms.ComboBox
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtWeight As System.Windows.Forms.TextBox
    Friend WithEvents txtInsurance As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents imgLstTlbTree As System.Windows.Forms.ImageList
    Friend WithEvents tlbGraph As System.Windows.Forms.ToolBar
    Friend WithEvents tlbBtnGraph0 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbPerson As System.Windows.Forms.ToolBar
    Friend WithEvents tlbBtnPerson0 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnPerson1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnPerson2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgLstPerson As System.Windows.Forms.ImageList
    Friend WithEvents imgLstChg As System.Windows.Forms.ImageList
    Friend WithEvents cntMnuTree As System.Windows.Forms.ContextMenu
    Friend WithEvents scmGroupAdd As System.Windows.Forms.MenuItem
    Friend WithEvents scmGroupDel As System.Windows.Forms.MenuItem
    Friend WithEvents scmGroupRen As System.Windows.Forms.MenuItem
    Friend WithEvents cmbFirstPrs As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMeasMach As System.Windows.Forms.ComboBox
    Friend WithEvents txtRecorderID As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents dtpBirth As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents cmbCuf As System.Windows.Forms.ComboBox
    Friend WithEvents tlbBtnTree4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbBtnTree5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblFix04 As System.Windows.Forms.Label
    Friend WithEvents lblFix05 As System.Windows.Forms.Label
    Friend WithEvents lblFix03 As System.Windows.Forms.Label
    Friend WithEvents lblFix02 As System.Windows.Forms.Label
    Friend WithEvents lblFix00 As System.Windows.Forms.Label
    Friend WithEvents lblFix01 As System.Windows.Forms.Label
    Friend WithEvents lblFix104 As System.Windows.Forms.Label
    Friend WithEvents lblFix102 As System.Windows.Forms.Label
    Friend WithEvents lblFix110 As System.Windows.Forms.Label
#End Region

End Class
