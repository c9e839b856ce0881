<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppInsurance
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpBoxMain As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblFixFin As System.Windows.Forms.Label
    Friend WithEvents lblFixSta As System.Windows.Forms.Label
    Friend WithEvents lblDataFin As System.Windows.Forms.Label
    Friend WithEvents lblDataSta As System.Windows.Forms.Label
    Friend WithEvents rdBtnArea2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtnArea1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblFix3A As System.Windows.Forms.Label
    Friend WithEvents lblFix2A As System.Windows.Forms.Label
    Friend WithEvents lblFix1A As System.Windows.Forms.Label
    Friend WithEvents hslBar2A As System.Windows.Forms.HScrollBar
    Friend WithEvents lblSectionA As System.Windows.Forms.Label
    Friend WithEvents lblDateTimeA As System.Windows.Forms.Label
    Friend WithEvents hslBar1A As System.Windows.Forms.HScrollBar
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents cmbSpMM As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWpMM As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSpHH As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWpHH As System.Windows.Forms.ComboBox
    Friend WithEvents lblFix104 As System.Windows.Forms.Label
    Friend WithEvents lblFix102 As System.Windows.Forms.Label
    Friend WithEvents grpBoxInterval As System.Windows.Forms.GroupBox
    Friend WithEvents grpBoxDivide As System.Windows.Forms.GroupBox
    Friend WithEvents grpBoxData As System.Windows.Forms.GroupBox
    Friend WithEvents grpBoxFix1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFix1 As System.Windows.Forms.Label
    Friend WithEvents grpBoxFix2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnReport As System.Windows.Forms.Button
    Friend WithEvents lblFix4 As System.Windows.Forms.Label
    Friend WithEvents lblFix3 As System.Windows.Forms.Label
    Friend WithEvents lblFix2 As System.Windows.Forms.Label
    Friend WithEvents rdBtnDiv2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtnDiv1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblFix12 As System.Windows.Forms.Label
    Friend WithEvents lblFix11 As System.Windows.Forms.Label
    Friend WithEvents rdBtnData2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtnData1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblVal2 As System.Windows.Forms.Label
    Friend WithEvents lblVal1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAppInsurance))
        Me.grpBoxMain = New System.Windows.Forms.GroupBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblFixFin = New System.Windows.Forms.Label()
        Me.lblFixSta = New System.Windows.Forms.Label()
        Me.lblDataFin = New System.Windows.Forms.Label()
        Me.lblDataSta = New System.Windows.Forms.Label()
        Me.btnReport = New System.Windows.Forms.Button()
        Me.grpBoxInterval = New System.Windows.Forms.GroupBox()
        Me.lblFix3A = New System.Windows.Forms.Label()
        Me.lblFix2A = New System.Windows.Forms.Label()
        Me.lblFix1A = New System.Windows.Forms.Label()
        Me.hslBar2A = New System.Windows.Forms.HScrollBar()
        Me.lblSectionA = New System.Windows.Forms.Label()
        Me.lblDateTimeA = New System.Windows.Forms.Label()
        Me.hslBar1A = New System.Windows.Forms.HScrollBar()
        Me.rdBtnArea2 = New System.Windows.Forms.RadioButton()
        Me.rdBtnArea1 = New System.Windows.Forms.RadioButton()
        Me.grpBoxDivide = New System.Windows.Forms.GroupBox()
        Me.grpBoxFix2 = New System.Windows.Forms.GroupBox()
        Me.lblFix4 = New System.Windows.Forms.Label()
        Me.lblFix3 = New System.Windows.Forms.Label()
        Me.grpBoxFix1 = New System.Windows.Forms.GroupBox()
        Me.lblVal2 = New System.Windows.Forms.Label()
        Me.lblVal1 = New System.Windows.Forms.Label()
        Me.lblFix2 = New System.Windows.Forms.Label()
        Me.lblFix1 = New System.Windows.Forms.Label()
        Me.rdBtnDiv2 = New System.Windows.Forms.RadioButton()
        Me.rdBtnDiv1 = New System.Windows.Forms.RadioButton()
        Me.cmbSpMM = New System.Windows.Forms.ComboBox()
        Me.cmbWpMM = New System.Windows.Forms.ComboBox()
        Me.cmbSpHH = New System.Windows.Forms.ComboBox()
        Me.cmbWpHH = New System.Windows.Forms.ComboBox()
        Me.lblFix104 = New System.Windows.Forms.Label()
        Me.lblFix102 = New System.Windows.Forms.Label()
        Me.lblFix12 = New System.Windows.Forms.Label()
        Me.lblFix11 = New System.Windows.Forms.Label()
        Me.grpBoxData = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.rdBtnData2 = New System.Windows.Forms.RadioButton()
        Me.rdBtnData1 = New System.Windows.Forms.RadioButton()
        Me.grpBoxMain.SuspendLayout()
        Me.grpBoxInterval.SuspendLayout()
        Me.grpBoxDivide.SuspendLayout()
        Me.grpBoxFix2.SuspendLayout()
        Me.grpBoxFix1.SuspendLayout()
        Me.grpBoxData.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpBoxMain
        '
        Me.grpBoxMain.Controls.Add(Me.btnClose)
        Me.grpBoxMain.Controls.Add(Me.lblFixFin)
        Me.grpBoxMain.Controls.Add(Me.lblFixSta)
        Me.grpBoxMain.Controls.Add(Me.lblDataFin)
        Me.grpBoxMain.Controls.Add(Me.lblDataSta)
        Me.grpBoxMain.Controls.Add(Me.btnReport)
        Me.grpBoxMain.Controls.Add(Me.grpBoxInterval)
        Me.grpBoxMain.Controls.Add(Me.grpBoxDivide)
        Me.grpBoxMain.Controls.Add(Me.grpBoxData)
        Me.grpBoxMain.Location = New System.Drawing.Point(16, 8)
        Me.grpBoxMain.Name = "grpBoxMain"
        Me.grpBoxMain.Size = New System.Drawing.Size(432, 560)
        Me.grpBoxMain.TabIndex = 0
        Me.grpBoxMain.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(280, 518)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(104, 32)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "閉じる(&C)"
        '
        'lblFixFin
        '
        Me.lblFixFin.AutoSize = True
        Me.lblFixFin.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFixFin.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFixFin.Location = New System.Drawing.Point(42, 46)
        Me.lblFixFin.Name = "lblFixFin"
        Me.lblFixFin.Size = New System.Drawing.Size(81, 16)
        Me.lblFixFin.TabIndex = 10
        Me.lblFixFin.Text = "最後のデータ："
        '
        'lblFixSta
        '
        Me.lblFixSta.AutoSize = True
        Me.lblFixSta.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFixSta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFixSta.Location = New System.Drawing.Point(42, 21)
        Me.lblFixSta.Name = "lblFixSta"
        Me.lblFixSta.Size = New System.Drawing.Size(81, 16)
        Me.lblFixSta.TabIndex = 9
        Me.lblFixSta.Text = "最初のデータ："
        '
        'lblDataFin
        '
        Me.lblDataFin.BackColor = System.Drawing.Color.White
        Me.lblDataFin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDataFin.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblDataFin.ForeColor = System.Drawing.Color.Gray
        Me.lblDataFin.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDataFin.Location = New System.Drawing.Point(144, 42)
        Me.lblDataFin.Name = "lblDataFin"
        Me.lblDataFin.Size = New System.Drawing.Size(150, 20)
        Me.lblDataFin.TabIndex = 8
        Me.lblDataFin.Text = "2006/12/28 13:00:00"
        '
        'lblDataSta
        '
        Me.lblDataSta.BackColor = System.Drawing.Color.White
        Me.lblDataSta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDataSta.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblDataSta.ForeColor = System.Drawing.Color.Gray
        Me.lblDataSta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDataSta.Location = New System.Drawing.Point(144, 18)
        Me.lblDataSta.Name = "lblDataSta"
        Me.lblDataSta.Size = New System.Drawing.Size(150, 20)
        Me.lblDataSta.TabIndex = 7
        Me.lblDataSta.Text = "2006/12/28 13:00:00"
        '
        'btnReport
        '
        Me.btnReport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnReport.Location = New System.Drawing.Point(48, 518)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(104, 32)
        Me.btnReport.TabIndex = 4
        Me.btnReport.Text = "レポート印刷(&P)"
        '
        'grpBoxInterval
        '
        Me.grpBoxInterval.Controls.Add(Me.lblFix3A)
        Me.grpBoxInterval.Controls.Add(Me.lblFix2A)
        Me.grpBoxInterval.Controls.Add(Me.lblFix1A)
        Me.grpBoxInterval.Controls.Add(Me.hslBar2A)
        Me.grpBoxInterval.Controls.Add(Me.lblSectionA)
        Me.grpBoxInterval.Controls.Add(Me.lblDateTimeA)
        Me.grpBoxInterval.Controls.Add(Me.hslBar1A)
        Me.grpBoxInterval.Controls.Add(Me.rdBtnArea2)
        Me.grpBoxInterval.Controls.Add(Me.rdBtnArea1)
        Me.grpBoxInterval.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpBoxInterval.Location = New System.Drawing.Point(16, 72)
        Me.grpBoxInterval.Name = "grpBoxInterval"
        Me.grpBoxInterval.Size = New System.Drawing.Size(400, 144)
        Me.grpBoxInterval.TabIndex = 1
        Me.grpBoxInterval.TabStop = False
        Me.grpBoxInterval.Text = "対象期間"
        '
        'lblFix3A
        '
        Me.lblFix3A.AutoSize = True
        Me.lblFix3A.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFix3A.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFix3A.Location = New System.Drawing.Point(128, 113)
        Me.lblFix3A.Name = "lblFix3A"
        Me.lblFix3A.Size = New System.Drawing.Size(11, 15)
        Me.lblFix3A.TabIndex = 13
        Me.lblFix3A.Text = "h"
        '
        'lblFix2A
        '
        Me.lblFix2A.AutoSize = True
        Me.lblFix2A.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFix2A.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFix2A.Location = New System.Drawing.Point(32, 112)
        Me.lblFix2A.Name = "lblFix2A"
        Me.lblFix2A.Size = New System.Drawing.Size(35, 15)
        Me.lblFix2A.TabIndex = 12
        Me.lblFix2A.Text = "期間："
        '
        'lblFix1A
        '
        Me.lblFix1A.AutoSize = True
        Me.lblFix1A.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFix1A.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFix1A.Location = New System.Drawing.Point(32, 83)
        Me.lblFix1A.Name = "lblFix1A"
        Me.lblFix1A.Size = New System.Drawing.Size(35, 15)
        Me.lblFix1A.TabIndex = 11
        Me.lblFix1A.Text = "開始："
        '
        'hslBar2A
        '
        Me.hslBar2A.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.hslBar2A.LargeChange = 1
        Me.hslBar2A.Location = New System.Drawing.Point(232, 108)
        Me.hslBar2A.Maximum = 0
        Me.hslBar2A.Name = "hslBar2A"
        Me.hslBar2A.Size = New System.Drawing.Size(136, 22)
        Me.hslBar2A.TabIndex = 5
        '
        'lblSectionA
        '
        Me.lblSectionA.BackColor = System.Drawing.Color.White
        Me.lblSectionA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSectionA.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblSectionA.ForeColor = System.Drawing.Color.Gray
        Me.lblSectionA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSectionA.Location = New System.Drawing.Point(80, 109)
        Me.lblSectionA.Name = "lblSectionA"
        Me.lblSectionA.Size = New System.Drawing.Size(44, 20)
        Me.lblSectionA.TabIndex = 4
        Me.lblSectionA.Text = "24"
        Me.lblSectionA.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDateTimeA
        '
        Me.lblDateTimeA.BackColor = System.Drawing.Color.White
        Me.lblDateTimeA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDateTimeA.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblDateTimeA.ForeColor = System.Drawing.Color.Gray
        Me.lblDateTimeA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTimeA.Location = New System.Drawing.Point(80, 80)
        Me.lblDateTimeA.Name = "lblDateTimeA"
        Me.lblDateTimeA.Size = New System.Drawing.Size(144, 20)
        Me.lblDateTimeA.TabIndex = 2
        Me.lblDateTimeA.Text = "2006/12/26 24:00:00"
        '
        'hslBar1A
        '
        Me.hslBar1A.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.hslBar1A.LargeChange = 1
        Me.hslBar1A.Location = New System.Drawing.Point(232, 80)
        Me.hslBar1A.Maximum = 0
        Me.hslBar1A.Name = "hslBar1A"
        Me.hslBar1A.Size = New System.Drawing.Size(136, 22)
        Me.hslBar1A.TabIndex = 3
        '
        'rdBtnArea2
        '
        Me.rdBtnArea2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdBtnArea2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdBtnArea2.Location = New System.Drawing.Point(24, 48)
        Me.rdBtnArea2.Name = "rdBtnArea2"
        Me.rdBtnArea2.Size = New System.Drawing.Size(240, 24)
        Me.rdBtnArea2.TabIndex = 1
        Me.rdBtnArea2.Text = "開始時間を設定する"
        '
        'rdBtnArea1
        '
        Me.rdBtnArea1.Checked = True
        Me.rdBtnArea1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdBtnArea1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdBtnArea1.Location = New System.Drawing.Point(24, 16)
        Me.rdBtnArea1.Name = "rdBtnArea1"
        Me.rdBtnArea1.Size = New System.Drawing.Size(248, 24)
        Me.rdBtnArea1.TabIndex = 0
        Me.rdBtnArea1.TabStop = True
        Me.rdBtnArea1.Text = "最初の1時間のデータを除外する"
        '
        'grpBoxDivide
        '
        Me.grpBoxDivide.Controls.Add(Me.grpBoxFix2)
        Me.grpBoxDivide.Controls.Add(Me.grpBoxFix1)
        Me.grpBoxDivide.Controls.Add(Me.rdBtnDiv2)
        Me.grpBoxDivide.Controls.Add(Me.rdBtnDiv1)
        Me.grpBoxDivide.Controls.Add(Me.cmbSpMM)
        Me.grpBoxDivide.Controls.Add(Me.cmbWpMM)
        Me.grpBoxDivide.Controls.Add(Me.cmbSpHH)
        Me.grpBoxDivide.Controls.Add(Me.cmbWpHH)
        Me.grpBoxDivide.Controls.Add(Me.lblFix104)
        Me.grpBoxDivide.Controls.Add(Me.lblFix102)
        Me.grpBoxDivide.Controls.Add(Me.lblFix12)
        Me.grpBoxDivide.Controls.Add(Me.lblFix11)
        Me.grpBoxDivide.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpBoxDivide.Location = New System.Drawing.Point(16, 376)
        Me.grpBoxDivide.Name = "grpBoxDivide"
        Me.grpBoxDivide.Size = New System.Drawing.Size(400, 136)
        Me.grpBoxDivide.TabIndex = 3
        Me.grpBoxDivide.TabStop = False
        Me.grpBoxDivide.Text = "昼間・夜間行動分離"
        '
        'grpBoxFix2
        '
        Me.grpBoxFix2.Controls.Add(Me.lblFix4)
        Me.grpBoxFix2.Controls.Add(Me.lblFix3)
        Me.grpBoxFix2.Enabled = False
        Me.grpBoxFix2.Location = New System.Drawing.Point(208, 72)
        Me.grpBoxFix2.Name = "grpBoxFix2"
        Me.grpBoxFix2.Size = New System.Drawing.Size(168, 56)
        Me.grpBoxFix2.TabIndex = 75
        Me.grpBoxFix2.TabStop = False
        '
        'lblFix4
        '
        Me.lblFix4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFix4.Location = New System.Drawing.Point(8, 34)
        Me.lblFix4.Name = "lblFix4"
        Me.lblFix4.Size = New System.Drawing.Size(152, 16)
        Me.lblFix4.TabIndex = 75
        Me.lblFix4.Text = "夜間行動期   00:00 ～ 05:00"
        '
        'lblFix3
        '
        Me.lblFix3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFix3.Location = New System.Drawing.Point(8, 16)
        Me.lblFix3.Name = "lblFix3"
        Me.lblFix3.Size = New System.Drawing.Size(152, 16)
        Me.lblFix3.TabIndex = 74
        Me.lblFix3.Text = "昼間行動期   08:00 ～ 21:00"
        '
        'grpBoxFix1
        '
        Me.grpBoxFix1.Controls.Add(Me.lblVal2)
        Me.grpBoxFix1.Controls.Add(Me.lblVal1)
        Me.grpBoxFix1.Controls.Add(Me.lblFix2)
        Me.grpBoxFix1.Controls.Add(Me.lblFix1)
        Me.grpBoxFix1.Location = New System.Drawing.Point(24, 72)
        Me.grpBoxFix1.Name = "grpBoxFix1"
        Me.grpBoxFix1.Size = New System.Drawing.Size(168, 56)
        Me.grpBoxFix1.TabIndex = 74
        Me.grpBoxFix1.TabStop = False
        '
        'lblVal2
        '
        Me.lblVal2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVal2.Location = New System.Drawing.Point(88, 34)
        Me.lblVal2.Name = "lblVal2"
        Me.lblVal2.Size = New System.Drawing.Size(70, 16)
        Me.lblVal2.TabIndex = 75
        Me.lblVal2.Text = "*****"
        '
        'lblVal1
        '
        Me.lblVal1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVal1.Location = New System.Drawing.Point(88, 16)
        Me.lblVal1.Name = "lblVal1"
        Me.lblVal1.Size = New System.Drawing.Size(70, 16)
        Me.lblVal1.TabIndex = 74
        Me.lblVal1.Text = "*****"
        '
        'lblFix2
        '
        Me.lblFix2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFix2.Location = New System.Drawing.Point(10, 34)
        Me.lblFix2.Name = "lblFix2"
        Me.lblFix2.Size = New System.Drawing.Size(70, 16)
        Me.lblFix2.TabIndex = 73
        Me.lblFix2.Text = "夜間行動期"
        '
        'lblFix1
        '
        Me.lblFix1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFix1.Location = New System.Drawing.Point(10, 16)
        Me.lblFix1.Name = "lblFix1"
        Me.lblFix1.Size = New System.Drawing.Size(70, 16)
        Me.lblFix1.TabIndex = 72
        Me.lblFix1.Text = "昼間行動期"
        '
        'rdBtnDiv2
        '
        Me.rdBtnDiv2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdBtnDiv2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdBtnDiv2.Location = New System.Drawing.Point(208, 52)
        Me.rdBtnDiv2.Name = "rdBtnDiv2"
        Me.rdBtnDiv2.Size = New System.Drawing.Size(136, 24)
        Me.rdBtnDiv2.TabIndex = 5
        Me.rdBtnDiv2.Text = "Short Window(固定)"
        '
        'rdBtnDiv1
        '
        Me.rdBtnDiv1.Checked = True
        Me.rdBtnDiv1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdBtnDiv1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdBtnDiv1.Location = New System.Drawing.Point(24, 52)
        Me.rdBtnDiv1.Name = "rdBtnDiv1"
        Me.rdBtnDiv1.Size = New System.Drawing.Size(168, 24)
        Me.rdBtnDiv1.TabIndex = 4
        Me.rdBtnDiv1.TabStop = True
        Me.rdBtnDiv1.Text = "起床・就寝時刻に合わせる"
        '
        'cmbSpMM
        '
        Me.cmbSpMM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpMM.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.cmbSpMM.ItemHeight = 12
        Me.cmbSpMM.Items.AddRange(New Object() {"", "00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cmbSpMM.Location = New System.Drawing.Point(320, 19)
        Me.cmbSpMM.Name = "cmbSpMM"
        Me.cmbSpMM.Size = New System.Drawing.Size(42, 20)
        Me.cmbSpMM.TabIndex = 3
        '
        'cmbWpMM
        '
        Me.cmbWpMM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWpMM.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.cmbWpMM.ItemHeight = 12
        Me.cmbWpMM.Items.AddRange(New Object() {"", "00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cmbWpMM.Location = New System.Drawing.Point(136, 19)
        Me.cmbWpMM.Name = "cmbWpMM"
        Me.cmbWpMM.Size = New System.Drawing.Size(42, 20)
        Me.cmbWpMM.TabIndex = 1
        '
        'cmbSpHH
        '
        Me.cmbSpHH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpHH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.cmbSpHH.ItemHeight = 12
        Me.cmbSpHH.Items.AddRange(New Object() {"", "00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cmbSpHH.Location = New System.Drawing.Point(264, 19)
        Me.cmbSpHH.Name = "cmbSpHH"
        Me.cmbSpHH.Size = New System.Drawing.Size(42, 20)
        Me.cmbSpHH.TabIndex = 2
        '
        'cmbWpHH
        '
        Me.cmbWpHH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWpHH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.cmbWpHH.ItemHeight = 12
        Me.cmbWpHH.Items.AddRange(New Object() {"", "00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cmbWpHH.Location = New System.Drawing.Point(80, 19)
        Me.cmbWpHH.Name = "cmbWpHH"
        Me.cmbWpHH.Size = New System.Drawing.Size(42, 20)
        Me.cmbWpHH.TabIndex = 0
        '
        'lblFix104
        '
        Me.lblFix104.AutoSize = True
        Me.lblFix104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblFix104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFix104.Location = New System.Drawing.Point(309, 19)
        Me.lblFix104.Name = "lblFix104"
        Me.lblFix104.Size = New System.Drawing.Size(9, 18)
        Me.lblFix104.TabIndex = 63
        Me.lblFix104.Text = ":"
        '
        'lblFix102
        '
        Me.lblFix102.AutoSize = True
        Me.lblFix102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblFix102.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFix102.Location = New System.Drawing.Point(125, 19)
        Me.lblFix102.Name = "lblFix102"
        Me.lblFix102.Size = New System.Drawing.Size(9, 18)
        Me.lblFix102.TabIndex = 62
        Me.lblFix102.Text = ":"
        '
        'lblFix12
        '
        Me.lblFix12.AutoSize = True
        Me.lblFix12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.lblFix12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFix12.Location = New System.Drawing.Point(205, 24)
        Me.lblFix12.Name = "lblFix12"
        Me.lblFix12.Size = New System.Drawing.Size(60, 15)
        Me.lblFix12.TabIndex = 61
        Me.lblFix12.Text = "就寝時間："
        '
        'lblFix11
        '
        Me.lblFix11.AutoSize = True
        Me.lblFix11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.lblFix11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFix11.Location = New System.Drawing.Point(20, 24)
        Me.lblFix11.Name = "lblFix11"
        Me.lblFix11.Size = New System.Drawing.Size(60, 15)
        Me.lblFix11.TabIndex = 60
        Me.lblFix11.Text = "起床時間："
        '
        'grpBoxData
        '
        Me.grpBoxData.Controls.Add(Me.ListBox1)
        Me.grpBoxData.Controls.Add(Me.rdBtnData2)
        Me.grpBoxData.Controls.Add(Me.rdBtnData1)
        Me.grpBoxData.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpBoxData.Location = New System.Drawing.Point(16, 224)
        Me.grpBoxData.Name = "grpBoxData"
        Me.grpBoxData.Size = New System.Drawing.Size(400, 144)
        Me.grpBoxData.TabIndex = 2
        Me.grpBoxData.TabStop = False
        Me.grpBoxData.Text = "対象データ"
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox1.Items.AddRange(New Object() {"1) 70 mmHg ≦ SBP (収縮期血圧) ≦ 250 mmHg", "2) 30 mmHg ≦ DBP (拡張期血圧) ≦ 130 mmHg", "3) 20 mmHg ≦ PP   (脈圧)           ≦ 160 mmHg", "4) PP > 0.41 X DBP (60～150 mmHg の範囲) - 17 (mmHg)"})
        Me.ListBox1.Location = New System.Drawing.Point(40, 48)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.ListBox1.Size = New System.Drawing.Size(336, 56)
        Me.ListBox1.TabIndex = 6
        Me.ListBox1.TabStop = False
        '
        'rdBtnData2
        '
        Me.rdBtnData2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdBtnData2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdBtnData2.Location = New System.Drawing.Point(24, 112)
        Me.rdBtnData2.Name = "rdBtnData2"
        Me.rdBtnData2.Size = New System.Drawing.Size(240, 24)
        Me.rdBtnData2.TabIndex = 1
        Me.rdBtnData2.Text = "除外しない"
        '
        'rdBtnData1
        '
        Me.rdBtnData1.Checked = True
        Me.rdBtnData1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdBtnData1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdBtnData1.Location = New System.Drawing.Point(24, 16)
        Me.rdBtnData1.Name = "rdBtnData1"
        Me.rdBtnData1.Size = New System.Drawing.Size(248, 24)
        Me.rdBtnData1.TabIndex = 0
        Me.rdBtnData1.TabStop = True
        Me.rdBtnData1.Text = "ひとつでも満たさない測定値は除外する"
        '
        'frmAppInsurance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(464, 574)
        Me.Controls.Add(Me.grpBoxMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAppInsurance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "[Doctor Pro 3] 24時間解析レポートデータ選別"
        Me.grpBoxMain.ResumeLayout(False)
        Me.grpBoxInterval.ResumeLayout(False)
        Me.grpBoxDivide.ResumeLayout(False)
        Me.grpBoxFix2.ResumeLayout(False)
        Me.grpBoxFix1.ResumeLayout(False)
        Me.grpBoxData.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
