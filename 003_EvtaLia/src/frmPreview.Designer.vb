Partial Class frmPreview
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents pnlTool As System.Windows.Forms.Panel
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ppcPreview As System.Windows.Forms.PrintPreviewControl
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlTool = New System.Windows.Forms.Panel
        Me.btnPrev = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblPage = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.ppcPreview = New System.Windows.Forms.PrintPreviewControl
        Me.pnlTool.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTool
        '
        Me.pnlTool.Controls.Add(Me.btnClose)
        Me.pnlTool.Controls.Add(Me.lblPage)
        Me.pnlTool.Controls.Add(Me.btnNext)
        Me.pnlTool.Controls.Add(Me.btnPrev)
        Me.pnlTool.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTool.Location = New System.Drawing.Point(0, 0)
        Me.pnlTool.Name = "pnlTool"
        Me.pnlTool.Size = New System.Drawing.Size(640, 32)
        Me.pnlTool.TabIndex = 0
        '
        'btnPrev
        '
        Me.btnPrev.Location = New System.Drawing.Point(4, 4)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(40, 24)
        Me.btnPrev.TabIndex = 0
        Me.btnPrev.Text = "<"
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(48, 4)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(40, 24)
        Me.btnNext.TabIndex = 1
        Me.btnNext.Text = ">"
        '
        'lblPage
        '
        Me.lblPage.Location = New System.Drawing.Point(96, 8)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(80, 18)
        Me.lblPage.TabIndex = 2
        Me.lblPage.Text = "1 / 1"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(184, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 24)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'ppcPreview
        '
        Me.ppcPreview.AutoZoom = True
        Me.ppcPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ppcPreview.Location = New System.Drawing.Point(0, 32)
        Me.ppcPreview.Name = "ppcPreview"
        Me.ppcPreview.Size = New System.Drawing.Size(640, 608)
        Me.ppcPreview.TabIndex = 1
        '
        'frmPreview
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(640, 640)
        Me.Controls.Add(Me.ppcPreview)
        Me.Controls.Add(Me.pnlTool)
        Me.Name = "frmPreview"
        Me.Text = "Preview"
        Me.pnlTool.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
