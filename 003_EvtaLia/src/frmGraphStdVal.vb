' Holds the declarations for a Windows form: fixed integer option lists in low/high pairs, a
' three-value integer list, a seven-entry text list, one record of the imported tGraphStdVal type,
' and the fields for its buttons, group boxes, labels, combo boxes and text boxes. The Imports
' lines let members of tYesNo and tGraphStdVal be named without qualification. The constructor
' calls the base constructor and then InitializeComponent. Dispose releases the components
' container before handing off to the base form.
#Region "IMPORTS"
Imports ControlDB.clsShareFunctions.tYesNo
Imports ControlDB.clsGraphStdVal.tGraphStdVal
#End Region

Partial Public Class frmGraphStdVal
    Inherits System.Windows.Forms.Form

#Region "CLASS DECLARATIONS"
    ''' <summary>
    ''' In each of the first two Lo/Hi pairs, every low value (0, 50, 100) is below every high value
    ''' (150, 200, 300), so any low/high pick keeps low under high.
    ''' </summary>
    Dim BPLo() As Integer = {0, 50, 100}
    Dim BPHi() As Integer = {150, 200, 300}
    Dim PRLo() As Integer = {0, 50, 100}
    Dim PRHi() As Integer = {150, 200, 300}
    ''' <summary>
    ''' Unlike the pairs above, these ranges overlap: the low value 30 is above the high value 20.
    ''' </summary>
    Dim DPLo() As Integer = {0, 20, 30}
    Dim DPHi() As Integer = {20, 40, 60}
    Dim DpTm() As Integer = {12, 24, 48}
    ''' <summary>
    ''' Holds seven entries, while every integer list holds three, so the two cannot share one
    ''' index.
    ''' </summary>
    Dim DpTmHome() As String = {"24 hour", "48 hour", "1 Week", "1 Month", "3 Month", "6 Month", "12 Month"}
    ''' <summary>
    ''' Single working copy of the record, shared by all code in the partial class.
    ''' </summary>
    Dim tData As ControlDB.clsGraphStdVal.tGraphStdVal
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, so components are released only then
        ' and not during finalization.
        If disposing Then
            ' Stays Nothing when no designer component needed the container.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base form always gets its own cleanup.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents allows handlers to attach through Handles clauses, and Friend lets other code in
    ''' the same assembly reach these controls.
    ''' </summary>
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnEntry As System.Windows.Forms.Button
    Friend WithEvents grpBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents grpBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbModeSelect As System.Windows.Forms.ComboBox
    Friend WithEvents grpBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTm As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbHi3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHi1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLo3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblFix2 As System.Windows.Forms.Label
    Friend WithEvents lblFix1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grpBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHoSID As System.Windows.Forms.TextBox
    Friend WithEvents txtHoSIS As System.Windows.Forms.TextBox
    Friend WithEvents txtHoAID As System.Windows.Forms.TextBox
    Friend WithEvents grpBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHpSID As System.Windows.Forms.TextBox
    Friend WithEvents txtHpSIS As System.Windows.Forms.TextBox
    Friend WithEvents txtHpAID As System.Windows.Forms.TextBox
    Friend WithEvents txtHpAIS As System.Windows.Forms.TextBox
    Friend WithEvents txtHoAIS As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmbTmHome As System.Windows.Forms.ComboBox

End Class
