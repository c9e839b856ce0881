''' <summary>
''' Shows four picture panels that act as buttons, each passing its click on to fmMain's matching
''' QuickCommad method, with panels 1, 3 and 4 ignoring clicks when Authority is below 20. Mouse
''' enter, move and leave events all go through SetImageOne, which swaps each panel's picture
''' between OFF and ON JPG files in the JPG folder under the startup path. Panels 3 and 4 switch to
''' a second ON image while the pointer is in the middle of the panel. Closing the form clears the
''' shared fmQuickCommand reference, and Escape closes the form through that same reference.
''' </summary>
Public Class frmQuickCommand
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Private Sub frmQuickCommand_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tooltip texts are looked up in rm by key, so changing the wording means changing
        ' those entries rather than this code.
        ToolTip1.SetToolTip(picPanel1, rm.GetString("L2043"))
        ToolTip2.SetToolTip(picPanel2, rm.GetString("L2016"))
        ToolTip3.SetToolTip(picPanel3, rm.GetString("L2017"))
        ToolTip4.SetToolTip(picPanel4, rm.GetString("L2045"))
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub frmQuickCommand_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' After closing, fmQuickCommand holds Nothing instead of pointing at a closed form.
        fmQuickCommand = Nothing
    End Sub
    Private Sub picPanel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPanel1.Click
        '起動権限が「起動のみ」の場合は処理を行わない
        If Authority < 20 Then
            Exit Sub
        End If

        ' Reached only when Authority is 20 or more.
        Call fmMain.QuickCommad1()
    End Sub
    Private Sub picPanel2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPanel2.Click
        ' This panel has no Authority check, so its command runs at every authority level.
        Call fmMain.QuickCommad2()
    End Sub
    Private Sub picPanel3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPanel3.Click
        '起動権限が「起動のみ」の場合は処理を行わない
        If Authority < 20 Then
            Exit Sub
        End If

        Call fmMain.QuickCommad3()
    End Sub
    Private Sub picPanel4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPanel4.Click
        '起動権限が「起動のみ」の場合は処理を行わない
        If Authority < 20 Then
            Exit Sub
        End If

        Call fmMain.QuickCommad4()
    End Sub

    Private Sub picPanel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPanel1.MouseEnter
        ' Shows panel 1 as ON and sets panel 2 to OFF, but leaves panels 3 and 4 with whatever
        ' image they already had.
        SetImageOne(1)
    End Sub
    Private Sub picPanel1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPanel1.MouseLeave
        ' Zero sets all four panels back to their OFF images.
        SetImageOne(0)
    End Sub
    Private Sub picPanel2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPanel2.MouseEnter
        SetImageOne(2)
    End Sub
    Private Sub picPanel2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPanel2.MouseLeave
        SetImageOne(0)
    End Sub
    Private Sub picPanel3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPanel3.MouseEnter
        SetImageOne(3)
    End Sub
    Private Sub picPanel3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPanel3.MouseMove
        Dim nRight As Integer
        Dim nLeft As Integer
        Dim nTop As Integer
        Dim nBottom As Integer
        ' The centre zone is the middle 40% of each side. For a 100x50 panel it runs from 30 to 70
        ' across and from 15 to 35 down, so a point at (50,20) is inside. CInt rounds ties to
        ' even, so a width of 45 gives a left edge of 14.
        nLeft = CInt(picPanel3.Size.Width * 0.3)
        nRight = CInt(picPanel3.Size.Width * 0.7)
        nTop = CInt(picPanel3.Size.Height * 0.3)
        nBottom = CInt(picPanel3.Size.Height * 0.7)

        ' The comparisons are strict, so pixels exactly on the zone edge count as outside.
        If (nLeft < e.X And e.X < nRight) _
        And (nTop < e.Y And e.Y < nBottom) Then
            ' This reloads a JPG from disk on every mouse move, switching between MainMenuON031
            ' and MainMenuON03.
            SetImageOne(31)
        Else
            SetImageOne(3)
        End If
    End Sub
    Private Sub picPanel3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPanel3.MouseLeave
        SetImageOne(0)
    End Sub
    Private Sub picPanel4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPanel4.MouseEnter
        SetImageOne(4)
    End Sub
    Private Sub picPanel4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPanel4.MouseMove
        Dim nRight As Integer
        Dim nLeft As Integer
        Dim nTop As Integer
        Dim nBottom As Integer
        ' Uses the same 30% to 70% centre zone as panel 3, but with the codes 41 and 4.
        nLeft = CInt(picPanel4.Size.Width * 0.3)
        nRight = CInt(picPanel4.Size.Width * 0.7)
        nTop = CInt(picPanel4.Size.Height * 0.3)
        nBottom = CInt(picPanel4.Size.Height * 0.7)

        If (nLeft < e.X And e.X < nRight) _
        And (nTop < e.Y And e.Y < nBottom) Then
            SetImageOne(41)
        Else
            SetImageOne(4)
        End If
    End Sub
    Private Sub picPanel4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPanel4.MouseLeave
        SetImageOne(0)
    End Sub

    Private Sub frmQuickCommand_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' The key is compared as a character, using the code of Keys.Escape. The close goes
        ' through fmQuickCommand, so this only works while that reference points at this form.
        If e.KeyChar = Chr(System.Windows.Forms.Keys.Escape) Then
            fmQuickCommand.Close()
        End If
    End Sub

    ''' <summary>
    ''' 0 sets all panels to OFF. 1 and 2 set panels 1 and 2 to ON or OFF. 3, 31, 4 and 41 change
    ''' only panel 3 or panel 4. Any other value changes only panels 1 and 2, setting both to OFF.
    ''' </summary>
    Private Function SetImageOne(ByVal lnPnl As Long) As Boolean
        Try
            If lnPnl = 0 Then
                picPanel1.Image = Image.FromFile(Application.StartupPath & "/JPG/MainMenuOFF01.JPG")
                picPanel2.Image = Image.FromFile(Application.StartupPath & "/JPG/MainMenuOFF02.JPG")
                picPanel3.Image = Image.FromFile(Application.StartupPath & "/JPG/MainMenuOFF03.JPG")
                picPanel4.Image = Image.FromFile(Application.StartupPath & "/JPG/MainMenuOFF04.JPG")
                Return True
            End If
            ' IIf builds both path strings, but only the one it selects is loaded.
            picPanel1.Image = Image.FromFile(IIf(lnPnl = 1, Application.StartupPath & "/JPG/MainMenuON01.JPG", Application.StartupPath & "/JPG/MainMenuOFF01.JPG"))
            picPanel2.Image = Image.FromFile(IIf(lnPnl = 2, Application.StartupPath & "/JPG/MainMenuON02.JPG", Application.StartupPath & "/JPG/MainMenuOFF02.JPG"))
            ' For any value other than 3 or 31, panel 3 keeps its current image.
            If lnPnl = 3 Then
                picPanel3.Image = Image.FromFile(IIf(lnPnl = 3, Application.StartupPath & "/JPG/MainMenuON03.JPG", Application.StartupPath & "/JPG/MainMenuOFF03.JPG"))
            ElseIf lnPnl = 31 Then
                picPanel3.Image = Image.FromFile(IIf(lnPnl = 31, Application.StartupPath & "/JPG/MainMenuON031.JPG", Application.StartupPath & "/JPG/MainMenuOFF03.JPG"))
            End If
            If lnPnl = 4 Then
                picPanel4.Image = Image.FromFile(IIf(lnPnl = 4, Application.StartupPath & "/JPG/MainMenuON04.JPG", Application.StartupPath & "/JPG/MainMenuOFF04.JPG"))
            ElseIf lnPnl = 41 Then
                picPanel4.Image = Image.FromFile(IIf(lnPnl = 41, Application.StartupPath & "/JPG/MainMenuON041.JPG", Application.StartupPath & "/JPG/MainMenuOFF04.JPG"))
            End If
        Catch ex As Exception
            ' If an image file is missing or unreadable, the error is logged and False is
            ' returned. Panels that were already updated keep their new images.
            Call WriteLogFile("frmQuickCommand:SetImageOne:" & ex.Message)
            Return False
        End Try
        Return True
    End Function
End Class
