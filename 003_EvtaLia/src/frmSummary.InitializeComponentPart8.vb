Imports FarPoint.Win.Spread.CellType

Partial Public Class frmSummary
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナ生成コード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSummary))
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        '
        'TextCellType10
        '
        TextCellType10.MaxLength = 60
        Me.vspSummary4_Sheet1.DefaultStyle.CellType = TextCellType10
        Me.vspSummary4_Sheet1.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.vspSummary4_Sheet1.DefaultStyle.Locked = False
        Me.vspSummary4_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.vspSummary4_Sheet1.FrozenColumnCount = 9
        Me.vspSummary4_Sheet1.FrozenRowCount = 24
        Me.vspSummary4_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.vspSummary4_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.vspSummary4_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.vspSummary4_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.vspSummary4_Sheet1.RowHeader.Visible = False
        Me.vspSummary4_Sheet1.Rows.Default.Height = 13.0!
        Me.vspSummary4_Sheet1.Rows.Default.Resizable = False
        Me.vspSummary4_Sheet1.Rows.Get(0).Height = 6.0!
        Me.vspSummary4_Sheet1.Rows.Get(1).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(2).Height = 5.0!
        Me.vspSummary4_Sheet1.Rows.Get(3).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(4).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(5).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(6).Height = 6.0!
        Me.vspSummary4_Sheet1.Rows.Get(7).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(8).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(9).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(10).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(11).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(12).Height = 8.0!
        Me.vspSummary4_Sheet1.Rows.Get(13).Height = 8.0!
        Me.vspSummary4_Sheet1.Rows.Get(14).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(15).Height = 6.0!
        Me.vspSummary4_Sheet1.Rows.Get(16).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(17).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(18).Height = 7.0!
        Me.vspSummary4_Sheet1.Rows.Get(19).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(20).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(21).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(22).Height = 16.0!
        Me.vspSummary4_Sheet1.Rows.Get(23).Height = 16.0!
        Me.vspSummary4_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.vspSummary4_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.vspSummary4.SetViewportLeftColumn(0, 0, 9)
        Me.vspSummary4.SetViewportTopRow(0, 0, 24)
        Me.vspSummary4.SetActiveViewport(0, -1, -1)
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleDescription = resources.GetString("btnPrint.AccessibleDescription")
        Me.btnPrint.AccessibleName = resources.GetString("btnPrint.AccessibleName")
        Me.btnPrint.Anchor = CType(resources.GetObject("btnPrint.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.BackgroundImage = CType(resources.GetObject("btnPrint.BackgroundImage"), System.Drawing.Image)
        Me.btnPrint.Dock = CType(resources.GetObject("btnPrint.Dock"), System.Windows.Forms.DockStyle)
        Me.btnPrint.Enabled = CType(resources.GetObject("btnPrint.Enabled"), Boolean)
        Me.btnPrint.FlatStyle = CType(resources.GetObject("btnPrint.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnPrint.Font = CType(resources.GetObject("btnPrint.Font"), System.Drawing.Font)
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageAlign = CType(resources.GetObject("btnPrint.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnPrint.ImageIndex = CType(resources.GetObject("btnPrint.ImageIndex"), Integer)
        Me.btnPrint.ImeMode = CType(resources.GetObject("btnPrint.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnPrint.Location = CType(resources.GetObject("btnPrint.Location"), System.Drawing.Point)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.RightToLeft = CType(resources.GetObject("btnPrint.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnPrint.Size = CType(resources.GetObject("btnPrint.Size"), System.Drawing.Size)
        Me.btnPrint.TabIndex = CType(resources.GetObject("btnPrint.TabIndex"), Integer)
        Me.btnPrint.Text = resources.GetString("btnPrint.Text")
        Me.btnPrint.TextAlign = CType(resources.GetObject("btnPrint.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnPrint.Visible = CType(resources.GetObject("btnPrint.Visible"), Boolean)
        '
        'btnClose
        '
        Me.btnClose.AccessibleDescription = resources.GetString("btnClose.AccessibleDescription")
        Me.btnClose.AccessibleName = resources.GetString("btnClose.AccessibleName")
        Me.btnClose.Anchor = CType(resources.GetObject("btnClose.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.Dock = CType(resources.GetObject("btnClose.Dock"), System.Windows.Forms.DockStyle)
        Me.btnClose.Enabled = CType(resources.GetObject("btnClose.Enabled"), Boolean)
        Me.btnClose.FlatStyle = CType(resources.GetObject("btnClose.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnClose.Font = CType(resources.GetObject("btnClose.Font"), System.Drawing.Font)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = CType(resources.GetObject("btnClose.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.ImageIndex = CType(resources.GetObject("btnClose.ImageIndex"), Integer)
        Me.btnClose.ImeMode = CType(resources.GetObject("btnClose.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnClose.Location = CType(resources.GetObject("btnClose.Location"), System.Drawing.Point)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = CType(resources.GetObject("btnClose.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnClose.Size = CType(resources.GetObject("btnClose.Size"), System.Drawing.Size)
        Me.btnClose.TabIndex = CType(resources.GetObject("btnClose.TabIndex"), Integer)
        Me.btnClose.Text = resources.GetString("btnClose.Text")
        Me.btnClose.TextAlign = CType(resources.GetObject("btnClose.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.Visible = CType(resources.GetObject("btnClose.Visible"), Boolean)
        '
        'PrintSummary
        '
        PrintSummary.DocumentName = "Report"
        '
        'frmSummary
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.tabMain)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmSummary"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.tabMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.vspSummary1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vspSummary1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.vspSummary2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vspSummary2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.vspSummary3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vspSummary3_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.vspSummary4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vspSummary4_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
