' Stands in for the FarPoint Spread grid: FpSpread, the control that draws its sheet (headers, cells, spans, frozen
' rows and columns, scrolling), edits cells in place and raises the grid's events. Written from the program's calls.
Namespace FarPoint.Win.Spread

    Public Class FpSpread
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event CellClick(sender As Object, e As CellClickEventArgs)
        Public Event CellDoubleClick(sender As Object, e As CellClickEventArgs)
        Public Event LeaveCell(sender As Object, e As LeaveCellEventArgs)
        Public Event ButtonClicked(sender As Object, e As EditorNotifyEventArgs)
        Public Event Change(sender As Object, e As ChangeEventArgs)
        Public Event ComboCloseUp(sender As Object, e As EditorNotifyEventArgs)
        Public Event EditModeOn(sender As Object, e As EventArgs)
        Public Event Advance(sender As Object, e As AdvanceEventArgs)

        Public Property About As String
        Public Property AllowCellOverflow As Boolean
        Public Property EditModeReplace As Boolean
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
        Public Property RetainSelectionBlock As Boolean = True
        Public Property SelectionBlockOptions As SelectionBlockOptions
        Public ReadOnly Property Sheets As New List(Of SheetView)
        Public ReadOnly Property EditingControl As Control

        Private ReadOnly vBar As New VScrollBar
        Private ReadOnly hBar As New HScrollBar
        Private ReadOnly tb As New TextBox With {.BorderStyle = BorderStyle.None, .Visible = False}
        Private ReadOnly cb As New FarPoint.Win.FpCombo With {.DropDownStyle = ComboBoxStyle.DropDownList, .Visible = False}
        Private topRow, leftCol, editRow, editCol As Integer
        Private numeric As Boolean

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            Controls.AddRange(New Control() {vBar, hBar, tb, cb})
            AddHandler vBar.Scroll, AddressOf Scrolled
            AddHandler hBar.Scroll, AddressOf Scrolled
            AddHandler tb.Leave, Sub() EndEdit(True)
            AddHandler cb.Leave, Sub() EndEdit(True)
            AddHandler tb.KeyPress, Sub(o, e) e.Handled = numeric AndAlso Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar)
            AddHandler cb.DropDownClosed, AddressOf ComboClosed
        End Sub

        ''' <summary>The program changes the sheet through ActiveSheet, so each use repaints the grid.</summary>
        Public ReadOnly Property ActiveSheet As SheetView
            Get
                Invalidate()
                ' Always the first sheet, or Nothing when there are no sheets; the real control
                ' returns the sheet chosen by ActiveSheetIndex.
                Return S
            End Get
        End Property

        Private ReadOnly Property S As SheetView
            Get
                Return If(Sheets.Count > 0, Sheets(0), Nothing)
            End Get
        End Property

        ''' <summary>
        ''' Both viewport indices are ignored because this grid has a single viewport; the real
        ''' control scrolls only the viewport they name.
        ''' </summary>
        Public Sub SetViewportLeftColumn(rowViewport As Integer, columnViewport As Integer, column As Integer)
            leftCol = column
            Invalidate()
        End Sub

        ''' <summary>
        ''' The viewport index is ignored here; the real control moves only the named row viewport.
        ''' </summary>
        Public Sub SetViewportTopRow(rowViewport As Integer, row As Integer)
            topRow = row
            Invalidate()
        End Sub

        Public Sub SetViewportTopRow(rowViewport As Integer, columnViewport As Integer, row As Integer)
            SetViewportTopRow(rowViewport, row)
        End Sub

        ' The grid has a single viewport, always the active one.
        Public Sub SetActiveViewport(rowViewport As Integer, columnViewport As Integer, other As Integer)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ' ---- Layout ----

        Private Function RowH(r As Integer) As Integer
            Return CInt(If(S.Rows.Find(r)?.Height, S.Rows.Default.Height).GetValueOrDefault(20))
        End Function

        Private Function ColW(c As Integer) As Integer
            Dim x = S.Columns.Find(c)
            If x IsNot Nothing AndAlso Not x.Visible Then Return 0
            Return CInt(If(x?.Width, S.Columns.Default.Width).GetValueOrDefault(64))
        End Function

        Private Function HeadH() As Integer
            If Not S.ColumnHeader.Visible Then Return 0
            Return CInt(If(S.ColumnHeader.Rows.Find(0)?.Height, S.ColumnHeader.Rows.Default.Height).GetValueOrDefault(20))
        End Function

        Private Function HeadW() As Integer
            If Not S.RowHeader.Visible Then Return 0
            Return CInt(If(S.RowHeader.Columns.Find(0)?.Width, S.RowHeader.Columns.Default.Width).GetValueOrDefault(36))
        End Function

        Private Function ViewW() As Integer
            Return ClientSize.Width - If(vBar.Visible, vBar.Width, 0)
        End Function

        Private Function ViewH() As Integer
            Return ClientSize.Height - If(hBar.Visible, hBar.Height, 0)
        End Function

        ''' <summary>The rows or columns on screen as {index, position, size}: the frozen ones, then from the first scrolled one.</summary>
        Private Shared Function Lay(count As Integer, frozen As Integer, first As Integer, size As Func(Of Integer, Integer), pos As Integer, limit As Integer) As List(Of Integer())
            Dim list As New List(Of Integer())
            Dim i = 0
            While i < count AndAlso pos < limit
                If i = frozen Then i = Math.Max(i, first)
                If i >= count Then Exit While
                Dim n = size(i)
                If n > 0 Then list.Add({i, pos, n})
                pos += n
                i += 1
            End While
            Return list
        End Function

        Private Function RowLay() As List(Of Integer())
            Return Lay(S.RowCount, S.FrozenRowCount, topRow, AddressOf RowH, HeadH(), ViewH())
        End Function

        Private Function ColLay() As List(Of Integer())
            Return Lay(S.ColumnCount, S.FrozenColumnCount, leftCol, AddressOf ColW, HeadW(), ViewW())
        End Function

        Private Function CellRect(r As Integer, c As Integer) As Rectangle
            Dim y = RowLay().Find(Function(x) x(0) = r), x1 = ColLay().Find(Function(x) x(0) = c)
            If y Is Nothing OrElse x1 Is Nothing Then Return Rectangle.Empty
            Return New Rectangle(x1(1), y(1), x1(2), y(2))
        End Function

        Private Shared Function Total(count As Integer, size As Func(Of Integer, Integer)) As Integer
            Dim n = 0
            For i = 0 To count - 1
                n += size(i)
            Next
            Return n
        End Function

        Private Shared Function Need(policy As ScrollBarPolicy, overflow As Boolean) As Boolean
            Return policy = ScrollBarPolicy.Always OrElse (policy = ScrollBarPolicy.AsNeeded AndAlso overflow)
        End Function

        ''' <summary>Shows the scroll bars the policies and the sheet's size call for and sets their ranges.</summary>
        Private Sub UpdateBars()
            Dim vw = SystemInformation.VerticalScrollBarWidth, hh = SystemInformation.HorizontalScrollBarHeight
            Dim th = HeadH() + Total(S.RowCount, AddressOf RowH), tw = HeadW() + Total(S.ColumnCount, AddressOf ColW)
            Dim v = Need(VerticalScrollBarPolicy, th > ClientSize.Height)
            Dim h = Need(HorizontalScrollBarPolicy, tw > ClientSize.Width - If(v, vw, 0))
            If h AndAlso Not v Then v = Need(VerticalScrollBarPolicy, th > ClientSize.Height - hh)
            vBar.SetBounds(ClientSize.Width - vw, 0, vw, ClientSize.Height - If(h, hh, 0))
            hBar.SetBounds(0, ClientSize.Height - hh, ClientSize.Width - If(v, vw, 0), hh)
            vBar.Visible = v
            hBar.Visible = h
            topRow = SetRange(vBar, S.RowCount, S.FrozenRowCount, topRow, RowLay(), ViewH())
            leftCol = SetRange(hBar, S.ColumnCount, S.FrozenColumnCount, leftCol, ColLay(), ViewW())
        End Sub

        ''' <summary>Sets a bar to scroll the unfrozen items a page at a time; returns the first scrolled item, kept in range.</summary>
        Private Shared Function SetRange(bar As ScrollBar, count As Integer, frozen As Integer, first As Integer, shown As List(Of Integer()), limit As Integer) As Integer
            Dim page = Math.Max(1, shown.FindAll(Function(x) x(0) >= frozen AndAlso x(1) + x(2) <= limit).Count)
            Dim n = Math.Max(1, count - frozen)
            bar.Maximum = n - 1
            bar.LargeChange = Math.Min(page, n)
            Dim value = Math.Max(0, Math.Min(first - frozen, n - 1))
            bar.Value = value
            Return frozen + value
        End Function

        Private Sub Scrolled(sender As Object, e As ScrollEventArgs)
            EndEdit(True)
            If sender Is vBar Then topRow = S.FrozenRowCount + e.NewValue Else leftCol = S.FrozenColumnCount + e.NewValue
            Invalidate()
        End Sub

        Private Sub ScrollIntoView(r As Integer, c As Integer)
            topRow = Math.Max(topRow, S.FrozenRowCount)
            If r >= S.FrozenRowCount AndAlso r < topRow Then topRow = r
            While topRow < r AndAlso Not RowLay().Exists(Function(x) x(0) = r AndAlso x(1) + x(2) <= ViewH())
                topRow += 1
            End While
            leftCol = Math.Max(leftCol, S.FrozenColumnCount)
            If c >= S.FrozenColumnCount AndAlso c < leftCol Then leftCol = c
            While leftCol < c AndAlso Not ColLay().Exists(Function(x) x(0) = c AndAlso x(1) + x(2) <= ViewW())
                leftCol += 1
            End While
        End Sub

        ' ---- Drawing ----

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If S Is Nothing Then Return
            UpdateBars()
            Dim g = e.Graphics, rows = RowLay(), cols = ColLay(), hh = HeadH(), hw = HeadW()
            g.SetClip(New Rectangle(0, 0, ViewW(), ViewH()))
            For Each r In rows
                Dim spanEnd = -1
                For k = 0 To cols.Count - 1
                    Dim c = cols(k)
                    If c(0) < spanEnd Then Continue For
                    Dim rc As New Rectangle(c(1), r(1), c(2), r(2))
                    Dim cell = S.FindCell(r(0), c(0))
                    If cell IsNot Nothing AndAlso cell.ColumnSpan > 1 Then
                        spanEnd = c(0) + cell.ColumnSpan
                        For j = k + 1 To cols.Count - 1
                            If cols(j)(0) < spanEnd Then rc.Width = cols(j)(1) + cols(j)(2) - rc.X
                        Next
                    End If
                    DrawCell(g, rc, r(0), c(0), cell)
                Next
            Next
            For Each c In If(hh > 0, cols, New List(Of Integer()))
                DrawHeader(g, New Rectangle(c(1), 0, c(2), hh), ColumnLabel(c(0)), S.ColumnHeader.StyleAt(0, c(0)))
            Next
            For Each r In If(hw > 0, rows, New List(Of Integer()))
                DrawHeader(g, New Rectangle(0, r(1), hw, r(2)), If(S.RowHeader.FindCell(r(0), 0)?.Text, CStr(r(0) + 1)), S.RowHeader.StyleAt(r(0), 0))
            Next
            If hh > 0 AndAlso hw > 0 Then DrawHeader(g, New Rectangle(0, 0, hw, hh), "", S.SheetCornerStyle)
        End Sub

        Private Sub DrawCell(g As Graphics, rc As Rectangle, r As Integer, c As Integer, cell As Cell)
            Dim st = S.StyleAt(r, c)
            Dim sel = S.IsSelected(r, c) AndAlso (ContainsFocus OrElse RetainSelectionBlock)
            Using b As New SolidBrush(If(sel, SystemColors.Highlight, If(st.BackColor.IsEmpty, SystemColors.Window, st.BackColor)))
                g.FillRectangle(b, rc)
            End Using
            Dim fore = If(sel, SystemColors.HighlightText, If(st.ForeColor.IsEmpty, SystemColors.WindowText, st.ForeColor))
            Dim combo = TryCast(st.CellType, CellType.ComboBoxCellType)
            If TypeOf st.CellType Is CellType.CheckBoxCellType Then
                ControlPaint.DrawCheckBox(g, rc.X + (rc.Width - 13) \ 2, rc.Y + (rc.Height - 13) \ 2, 13, 13, If(IsTrue(cell?.Value), ButtonState.Checked, ButtonState.Normal))
            ElseIf combo IsNot Nothing Then
                Dim left = combo.ButtonAlign = FarPoint.Win.ButtonAlign.Left
                ControlPaint.DrawComboButton(g, If(left, rc.X, rc.Right - 16), rc.Y, 16, rc.Height, ButtonState.Flat)
                DrawText(g, cell?.Text, If(st.Font, Font), fore, New Rectangle(rc.X + If(left, 16, 0), rc.Y, rc.Width - 16, rc.Height), st.HorizontalAlignment, st.VerticalAlignment)
            Else
                DrawText(g, cell?.Text, If(st.Font, Font), fore, rc, st.HorizontalAlignment, st.VerticalAlignment)
            End If
            Using p As New Pen(Color.LightGray)
                If S.VerticalGridLine Is Nothing Then g.DrawLine(p, rc.Right - 1, rc.Y, rc.Right - 1, rc.Bottom - 1)
                If S.HorizontalGridLine Is Nothing Then g.DrawLine(p, rc.X, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
            End Using
            If cell?.Border IsNot Nothing Then DrawBorder(g, rc, cell.Border)
            If r = S.ActiveRowIndex AndAlso c = S.ActiveColumnIndex AndAlso ContainsFocus Then
                Using p As New Pen(SystemColors.WindowText, 2)
                    g.DrawRectangle(p, rc.X + 1, rc.Y + 1, rc.Width - 2, rc.Height - 2)
                End Using
            End If
        End Sub

        Private Sub DrawHeader(g As Graphics, rc As Rectangle, text As String, st As StyleInfo)
            Using b As New SolidBrush(If(st.BackColor.IsEmpty, SystemColors.Control, st.BackColor))
                g.FillRectangle(b, rc)
            End Using
            ControlPaint.DrawBorder3D(g, rc, Border3DStyle.RaisedInner)
            DrawText(g, text, If(st.Font, Font), If(st.ForeColor.IsEmpty, SystemColors.ControlText, st.ForeColor), rc,
                     If(st.HorizontalAlignment, CellHorizontalAlignment.Center), st.VerticalAlignment)
        End Sub

        ''' <summary>General alignment puts numbers right and other text left; cells are centred vertically unless set.</summary>
        Private Shared Sub DrawText(g As Graphics, text As String, f As Font, color As Color, rc As Rectangle, h As CellHorizontalAlignment?, v As CellVerticalAlignment?)
            If String.IsNullOrEmpty(text) Then Return
            Dim ha = h.GetValueOrDefault()
            If ha = CellHorizontalAlignment.General Then ha = If(IsNumeric(text), CellHorizontalAlignment.Right, CellHorizontalAlignment.Left)
            Using sf As New StringFormat(StringFormatFlags.NoWrap), b As New SolidBrush(color)
                sf.Alignment = CType(ha - 1, StringAlignment)
                sf.LineAlignment = CType(v.GetValueOrDefault(CellVerticalAlignment.Center), StringAlignment)
                g.DrawString(text, f, b, Rectangle.Inflate(rc, -2, 0), sf)
            End Using
        End Sub

        ''' <summary>Draws the sides of a cell border: left, top, right, bottom.</summary>
        Private Shared Sub DrawBorder(g As Graphics, rc As Rectangle, border As FarPoint.Win.ComplexBorder)
            Dim x1 = rc.Left, y1 = rc.Top, x2 = rc.Right - 1, y2 = rc.Bottom - 1
            Dim lines = {({x1, y1, x1, y2, 2, 0}), ({x1, y1, x2, y1, 0, 2}), ({x2, y1, x2, y2, -2, 0}), ({x1, y2, x2, y2, 0, -2})}
            For i = 0 To 3
                Dim style = border.Sides(i).Style, l = lines(i)
                If style = FarPoint.Win.ComplexBorderSideStyle.None Then Continue For
                Using p As New Pen(Color.Black)
                    If style = FarPoint.Win.ComplexBorderSideStyle.ThinDashedLine OrElse style = FarPoint.Win.ComplexBorderSideStyle.Dashed Then p.DashStyle = Drawing2D.DashStyle.Dash
                    g.DrawLine(p, l(0), l(1), l(2), l(3))
                    If style = FarPoint.Win.ComplexBorderSideStyle.DoubleLine Then g.DrawLine(p, l(0) + l(4), l(1) + l(5), l(2) + l(4), l(3) + l(5))
                End Using
            Next
        End Sub

        Private Function ColumnLabel(c As Integer) As String
            Dim label = S.Columns.Find(c)?.Label
            If label IsNot Nothing Then Return label
            Dim x = S.ColumnHeader.FindCell(0, c)
            If x?.Value IsNot Nothing Then Return x.Text
            Return If(S.ReferenceStyle = Model.ReferenceStyle.R1C1, CStr(c + 1), Letters(c))
        End Function

        Private Shared Function Letters(c As Integer) As String
            Return If(c >= 26, Letters(c \ 26 - 1), "") & ChrW(65 + c Mod 26)
        End Function

        Private Shared Function IsTrue(value As Object) As Boolean
            Return value IsNot Nothing AndAlso CStr(value) <> "" AndAlso CBool(value)
        End Function

        ' ---- Mouse and keyboard ----

        ''' <summary>Finds the cell under a point. -1 stands for the column header row or the row header column.</summary>
        Private Function Hit(p As Point, ByRef r As Integer, ByRef c As Integer) As Boolean
            r = If(p.Y < HeadH(), -1, -2)
            c = If(p.X < HeadW(), -1, -2)
            For Each x In RowLay()
                If p.Y >= x(1) AndAlso p.Y < x(1) + x(2) Then r = x(0)
            Next
            For Each x In ColLay()
                If p.X >= x(1) AndAlso p.X < x(1) + x(2) Then c = x(0)
            Next
            Return r > -2 AndAlso c > -2 AndAlso p.X < ViewW() AndAlso p.Y < ViewH()
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            EndEdit(True)
            Focus()
            Dim r, c As Integer
            If S Is Nothing OrElse Not Hit(e.Location, r, c) OrElse (r = -1 AndAlso c = -1) Then Return
            If r = -1 Then
                RaiseEvent CellClick(Me, New CellClickEventArgs(0, c, True))
                Return
            End If
            Dim rowHeader = c = -1, wasActive = r = S.ActiveRowIndex AndAlso c = S.ActiveColumnIndex
            If rowHeader Then c = 0
            Select Case S.OperationMode
                Case OperationMode.MultiSelect
                    If Not S.SelectedRows.Remove(r) Then S.SelectedRows.Add(r)
                Case OperationMode.ExtendedSelect
                    If (ModifierKeys And Keys.Control) <> 0 Then
                        If Not S.SelectedRows.Remove(r) Then S.SelectedRows.Add(r)
                    Else
                        Dim anchor = If((ModifierKeys And Keys.Shift) <> 0 AndAlso S.ActiveRowIndex >= 0, S.ActiveRowIndex, r)
                        S.SelectedRows.Clear()
                        For i = Math.Min(r, anchor) To Math.Max(r, anchor)
                            S.SelectedRows.Add(i)
                        Next
                    End If
                Case Else
                    S.SelectedRows.Clear()
            End Select
            MoveTo(r, c)
            RaiseEvent CellClick(Me, New CellClickEventArgs(r, c, False))
            If rowHeader OrElse e.Button <> MouseButtons.Left Then Return
            Dim ct = S.GetCellType(r, c)
            If TypeOf ct Is CellType.CheckBoxCellType Then
                If Not CanEdit(r, c) Then Return
                S.SetValue(r, c, Not IsTrue(S.GetValue(r, c)))
                Invalidate()
                RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(r, c))
            ElseIf wasActive OrElse TypeOf ct Is CellType.ComboBoxCellType Then
                BeginEdit(Nothing)
            End If
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim r, c As Integer
            If S Is Nothing OrElse Not Hit(e.Location, r, c) OrElse c < 0 Then Return
            RaiseEvent CellDoubleClick(Me, New CellClickEventArgs(Math.Max(r, 0), c, r = -1))
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If S Is Nothing Then Return
            EndEdit(True)
            topRow = Math.Max(S.FrozenRowCount, Math.Max(topRow, S.FrozenRowCount) - Math.Sign(e.Delta) * 3)
            Invalidate()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        ''' <summary>
        ''' Enter moves down, Tab and Shift+Tab move along the rows (raising Advance when they would pass the last or
        ''' first cell), arrows move, F2 edits and Escape drops an edit.
        ''' </summary>
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If S Is Nothing OrElse S.RowCount = 0 OrElse S.ColumnCount = 0 Then Return MyBase.ProcessCmdKey(msg, keyData)
            Dim r = S.ActiveRowIndex, c = S.ActiveColumnIndex
            Dim inCombo = EditingControl Is cb, inText = EditingControl Is tb
            Select Case keyData
                Case Keys.Enter, Keys.Tab, Keys.Tab Or Keys.Shift, Keys.Escape
                    If inCombo Then cb.KeyFromGrid(New KeyEventArgs(keyData))
            End Select
            Select Case keyData
                Case Keys.Escape
                    If EditingControl Is Nothing Then Return MyBase.ProcessCmdKey(msg, keyData)
                    EndEdit(False)
                Case Keys.Enter
                    EndEdit(True)
                    MoveTo(r + 1, c)
                    If inCombo Then BeginEdit(Nothing)
                Case Keys.Tab, Keys.Tab Or Keys.Shift
                    Dim forward = keyData = Keys.Tab, last = S.RowCount * S.ColumnCount - 1
                    Dim i = r * S.ColumnCount + c + If(forward, 1, -1)
                    If i < 0 OrElse i > last Then
                        Dim a As New AdvanceEventArgs(forward)
                        RaiseEvent Advance(Me, a)
                        If a.Cancel Then Return True
                        i = If(forward, 0, last)
                    End If
                    EndEdit(True)
                    MoveTo(i \ S.ColumnCount, i Mod S.ColumnCount)
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right
                    If inCombo OrElse (inText AndAlso (keyData = Keys.Left OrElse keyData = Keys.Right)) Then Return MyBase.ProcessCmdKey(msg, keyData)
                    EndEdit(True)
                    MoveTo(r + If(keyData = Keys.Down, 1, If(keyData = Keys.Up, -1, 0)), c + If(keyData = Keys.Right, 1, If(keyData = Keys.Left, -1, 0)))
                Case Keys.F2
                    BeginEdit(Nothing)
                Case Else
                    Return MyBase.ProcessCmdKey(msg, keyData)
            End Select
            Return True
        End Function

        ''' <summary>Typing on a cell starts editing it with the typed character.</summary>
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If S Is Nothing OrElse EditingControl IsNot Nothing OrElse Char.IsControl(e.KeyChar) Then Return
            BeginEdit(e.KeyChar.ToString())
            e.Handled = True
        End Sub

        Private Sub MoveTo(r As Integer, c As Integer)
            r = Math.Max(0, Math.Min(r, S.RowCount - 1))
            c = Math.Max(0, Math.Min(c, S.ColumnCount - 1))
            If r <> S.ActiveRowIndex OrElse c <> S.ActiveColumnIndex Then
                RaiseEvent LeaveCell(Me, New LeaveCellEventArgs(S.ActiveRowIndex, S.ActiveColumnIndex, r))
                S.SetActiveCell(r, c)
            End If
            ScrollIntoView(r, c)
            Invalidate()
        End Sub

        ' ---- Editing ----

        Private Function CanEdit(r As Integer, c As Integer) As Boolean
            Return (S.OperationMode = OperationMode.Normal OrElse S.OperationMode = OperationMode.RowMode) AndAlso
                r >= 0 AndAlso r < S.RowCount AndAlso c >= 0 AndAlso c < S.ColumnCount AndAlso Not S.StyleAt(r, c).Locked.GetValueOrDefault()
        End Function

        ''' <summary>Opens the editor of the active cell: a text box, or the combo with its list dropped down.</summary>
        Private Sub BeginEdit(text As String)
            Dim r = S.ActiveRowIndex, c = S.ActiveColumnIndex
            If EditingControl IsNot Nothing OrElse Not CanEdit(r, c) Then Return
            Dim st = S.StyleAt(r, c)
            If TypeOf st.CellType Is CellType.CheckBoxCellType Then Return
            ScrollIntoView(r, c)
            Dim rc = CellRect(r, c)
            If rc.IsEmpty Then Return
            Dim combo = TryCast(st.CellType, CellType.ComboBoxCellType)
            If combo IsNot Nothing Then
                cb.Items.Clear()
                If combo.Items IsNot Nothing Then cb.Items.AddRange(combo.Items)
                cb.SelectedIndex = cb.Items.IndexOf(S.GetText(r, c))
                _EditingControl = cb
            Else
                Dim t = TryCast(st.CellType, CellType.TextCellType)
                numeric = t IsNot Nothing AndAlso t.CharacterSet = CellType.CharacterSet.Numeric
                If text IsNot Nothing AndAlso numeric AndAlso Not Char.IsDigit(text(0)) Then Return
                tb.MaxLength = If(t IsNot Nothing AndAlso t.MaxLength > 0, t.MaxLength, 32767)
                tb.Text = If(text, S.GetText(r, c))
                If text Is Nothing AndAlso EditModeReplace Then tb.SelectAll() Else tb.Select(tb.TextLength, 0)
                _EditingControl = tb
            End If
            editRow = r
            editCol = c
            EditingControl.Font = If(st.Font, Font)
            EditingControl.Bounds = rc
            EditingControl.Visible = True
            EditingControl.Focus()
            RaiseEvent EditModeOn(Me, EventArgs.Empty)
            If combo IsNot Nothing Then cb.DroppedDown = True
        End Sub

        Private Sub EndEdit(commit As Boolean)
            Dim ed = EditingControl
            If ed Is Nothing Then Return
            _EditingControl = Nothing
            If commit AndAlso (ed Is tb OrElse cb.SelectedIndex >= 0) Then Store(ed.Text)
            If ed.ContainsFocus Then Focus()
            ed.Visible = False
            Invalidate()
        End Sub

        Private Sub Store(text As String)
            If S.GetText(editRow, editCol) = text Then Return
            S.SetText(editRow, editCol, text)
            Invalidate()
            RaiseEvent Change(Me, New ChangeEventArgs(editRow, editCol))
        End Sub

        Private Sub ComboClosed(sender As Object, e As EventArgs)
            If EditingControl IsNot cb Then Return
            If cb.SelectedIndex >= 0 Then Store(cb.Text)
            RaiseEvent ComboCloseUp(Me, New EditorNotifyEventArgs(editRow, editCol))
        End Sub

    End Class

End Namespace
