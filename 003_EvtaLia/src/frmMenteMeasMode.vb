' Declares the controls, construction and disposal of a Windows Forms dialog. The constructor
' calls InitializeComponent, which creates and places the controls, and Dispose releases the
' components container before handing off to the base form. The controls include a FarPoint spread
' grid, ID and name text boxes, entry and delete buttons, and six numbered sets of interval, hour
' and minute combo boxes. Two arrays of record structures hold data for the form.
Imports ControlDB
Imports CommABPM
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmMenteMeasMode
    Inherits System.Windows.Forms.Form

#Region " Windows Form designer generated code "

    Public Sub New()
        ' The base constructor must run before InitializeComponent so the form exists when its
        ' child controls are added to it.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose call, not from the finalizer,
        ' where they may already be finalized.
        If disposing Then
            ' components stays Nothing when the form holds no container-managed components, so the
            ' check avoids a null call.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both paths so the form's window handle and child controls are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents grpBoxMain As System.Windows.Forms.GroupBox
    Friend WithEvents grpBoxSub As System.Windows.Forms.GroupBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblFix1 As System.Windows.Forms.Label
    Friend WithEvents lblFix9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblFix8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblFix7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblFix6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblFix5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblFix3 As System.Windows.Forms.Label
    Friend WithEvents lblFix2 As System.Windows.Forms.Label
    Friend WithEvents lblFix4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEntry As System.Windows.Forms.Button
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents vasMain As FarPoint.Win.Spread.FpSpread
    Friend WithEvents vasMain_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Combo boxes pair up by suffix: cmbInterval1, cmbHH1 and cmbMM1 form set 1, and so on up to
    ''' 6.
    ''' </summary>
    Friend WithEvents cmbInterval1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInterval2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInterval3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInterval4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInterval5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInterval6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMM1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHH1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMM2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHH2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMM3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHH3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMM4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHH4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMM5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHH5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMM6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHH6 As System.Windows.Forms.ComboBox
#End Region
    ''' <summary>
    ''' Both arrays are Nothing until assigned, so taking their bounds first needs a check.
    ''' </summary>
    Private tDataM() As clsMeasModeMain.tMeasModeMain
    Private tDataS() As clsMeasModeSub.tMeasModeSub
End Class
