''' <summary>
''' Dialog for choosing a rise and sleep time pair from two preset pairs or from hand-picked hour
''' and minute combos, returning the choice to fmDspPatient. Callers store the presets through the
''' four write-only properties before showing the form. Load then displays them beside localized
''' captions from rm and preselects the first option. OK writes the chosen pair plus SetAct True to
''' fmDspPatient, while Cancel writes only SetAct False. Closing clears the shared fmSetRiseSleep
''' reference.
''' </summary>
Public Class frmSetRiseSleep
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Preset pairs start empty, so an unset preset shows only its caption.
    ''' </summary>
    Dim sDataRise1 As String = ""
    Dim sDataRise2 As String = ""
    Dim sDataSleep1 As String = ""
    Dim sDataSleep2 As String = ""

    ''' <summary>
    ''' Repeats the label text built in Load, so presets set while the form is already open become
    ''' visible.
    ''' </summary>
    Public Function DoRefresh()
        lblData11.Text = rm.GetString("L2185") & " " & sDataRise1
        lblData12.Text = rm.GetString("L2186") & " " & sDataSleep1

        lblData21.Text = rm.GetString("L2185") & " " & sDataRise2
        lblData22.Text = rm.GetString("L2186") & " " & sDataSleep2

    End Function

    Public WriteOnly Property SetDataRise1()
        Set(ByVal Value)
            sDataRise1 = Value
        End Set
    End Property

    Public WriteOnly Property SetDataSleep1()
        Set(ByVal Value)
            sDataSleep1 = Value
        End Set
    End Property
    Public WriteOnly Property SetDataRise2()
        Set(ByVal Value)
            sDataRise2 = Value
        End Set
    End Property

    Public WriteOnly Property SetDataSleep2()
        Set(ByVal Value)
            sDataSleep2 = Value
        End Set
    End Property

    Private Sub frmSetRiseSleep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblData11.Text = rm.GetString("L2185") & " " & sDataRise1
        lblData12.Text = rm.GetString("L2186") & " " & sDataSleep1
        lblData21.Text = rm.GetString("L2185") & " " & sDataRise2
        lblData22.Text = rm.GetString("L2186") & " " & sDataSleep2
        ' With option 1 preselected, pressing OK without changes returns preset pair 1.
        rdbSel1.Checked = True

    End Sub

    Private Sub rdbSel3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSel3.CheckedChanged
        ' The four time combos are usable only while the manual option is checked.
        cmbHH1.Enabled = rdbSel3.Checked
        cmbMM1.Enabled = rdbSel3.Checked
        cmbHH2.Enabled = rdbSel3.Checked
        cmbMM2.Enabled = rdbSel3.Checked
    End Sub

    Private Sub frmSetRiseSleep_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Drops the shared reference so it no longer points at this closed form.
        fmSetRiseSleep = Nothing
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If rdbSel3.Checked = True Then
            ' All four combos must hold text. Otherwise M1005 is shown and the dialog stays open.
            If cmbHH1.Text = "" Or cmbMM1.Text = "" Or cmbHH2.Text = "" Or cmbMM2.Text = "" Then
                MsgBox(rm.GetString("M1005"), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, rm.GetString("C2"))
                Exit Sub
            End If

            ' Identical rise and sleep text, e.g. 07:30 for both, is rejected with M1057.
            If cmbHH1.Text = cmbHH2.Text And cmbMM1.Text = cmbMM2.Text Then
                MsgBox(rm.GetString("M1057"), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, rm.GetString("C2"))
                Exit Sub
            End If

            With fmDspPatient
                ' Hour and minute text are joined, so 07 and 30 become "07:30".
                .SetRise = cmbHH1.Text & ":" & cmbMM1.Text
                .SetSleep = cmbHH2.Text & ":" & cmbMM2.Text
                .SetAct = True
            End With
        End If

        ' If no option is checked, nothing is written to fmDspPatient, but the form still closes.
        If rdbSel1.Checked = True Then
            With fmDspPatient
                .SetRise = sDataRise1
                .SetSleep = sDataSleep1
                .SetAct = True
            End With
        End If

        If rdbSel2.Checked = True Then
            With fmDspPatient
                .SetRise = sDataRise2
                .SetSleep = sDataSleep2
                .SetAct = True
            End With
        End If


        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        With fmDspPatient
            ' Cancel sets only SetAct to False, leaving any earlier SetRise and SetSleep values in
            ' place.
            .SetAct = False
        End With
        Me.Close()

    End Sub
End Class
