' Declares the controls and state of a search-and-export form: date pickers, date and selection
' radio buttons, name and Karte text boxes, group ID and group name combo boxes, a FarPoint spread
' grid and Search, Export and Close buttons. The constructor builds the layout through
' InitializeComponent before the form is used. Dispose releases the designer's components
' container and then the base form.
Option Explicit On

Imports System.Data.SqlClient
Partial Public Class frmSearchAndExport
    Inherits System.Windows.Forms.Form

    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rdbFormat2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents rdbSel1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtKarte As System.Windows.Forms.TextBox
    Friend WithEvents rdbSel2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDate2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grpBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbDate1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNameLast As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNameFirst As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The grid's sheet is held in its own field, vasDisp2_Sheet1.
    ''' </summary>
    Friend WithEvents vasDisp2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grpBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents vasDisp2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents rdbFormat1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents dtpStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbGroupID As System.Windows.Forms.ComboBox
    Friend WithEvents cmbGroupName As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker

    Private bExport As Boolean = False
    Private nGroupID As Integer = -1
    ''' <summary>
    ''' Created in a field initializer, so each form instance gets its own clsFileIO object, ready
    ''' before the constructor body runs.
    ''' </summary>
    Private objImport As New clsFileIO

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten ist mit dem Code-Editor nicht möglich.
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        ' The base Form constructor runs first, and the control fields stay Nothing until
        ' InitializeComponent assigns them.
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' True only for an explicit Dispose call, not finalization, so managed components are
        ' released only then.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Always reached, so the base form releases its own resources whether or not disposing is
        ' True.
        MyBase.Dispose(disposing)
    End Sub
End Class
