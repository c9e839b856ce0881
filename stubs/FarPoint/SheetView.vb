' Stands in for the FarPoint Spread grid: the sheet that FpSpread shows (SheetView with its cells, rows, columns,
' headers and styles), written from the program's calls.
Namespace FarPoint.Win.Spread

    ''' <summary>A style set on a cell, row, column or area; what one leaves unset comes from the next.</summary>
    Public Class StyleInfo
        Public Property Font As Font
        Public Property CellType As Global.FarPoint.Win.Spread.CellType.CellTypeBase
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Locked As Boolean?
        Public Property HorizontalAlignment As CellHorizontalAlignment?
        Public Property VerticalAlignment As CellVerticalAlignment?
        Public Property Parent As String
    End Class

    Public Class Cell
        Inherits StyleInfo
        Public Property Value As Object
        Public Property Border As FarPoint.Win.ComplexBorder
        Public Property ColumnSpan As Integer = 1

        Public ReadOnly Property Text As String
            Get
                Return If(Value Is Nothing, "", CStr(Value))
            End Get
        End Property
    End Class

    Public Class Row
        Inherits StyleInfo
        Public Property Height As Single?
        Public Property Resizable As Boolean
        Friend ReadOnly Cells As New Dictionary(Of Integer, Cell)
    End Class

    Public Class Column
        Inherits StyleInfo
        Public Property Width As Single?
        Public Property Label As String
        Public Property Resizable As Boolean
        Public Property Visible As Boolean = True
        Public Property SortIndicator As Model.SortIndicator
    End Class

    ''' <summary>The rows or columns of an area. Each is made when first used, so styles can be set past the row count.</summary>
    Public Class ItemList(Of T As {Class, New})
        Friend ReadOnly Items As New List(Of T)
        Public ReadOnly Property [Default] As T = New T

        Public Function [Get](index As Integer) As T
            While Items.Count <= index
                Items.Add(New T)
            End While
            Return Items(index)
        End Function

        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Return [Get](index)
            End Get
        End Property

        Friend Function Find(index As Integer) As T
            Return If(index >= 0 AndAlso index < Items.Count, Items(index), Nothing)
        End Function
    End Class

    Public Class CellList
        Private ReadOnly Owner As SheetArea

        Friend Sub New(owner As SheetArea)
            Me.Owner = owner
        End Sub

        Public Function [Get](row As Integer, column As Integer) As Cell
            Dim cells = Owner.Rows.Get(row).Cells
            If Not cells.ContainsKey(column) Then cells(column) = New Cell
            Return cells(column)
        End Function

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return [Get](row, column)
            End Get
        End Property
    End Class

    ''' <summary>A block of cells: the data area of a sheet, or one of its headers.</summary>
    Public Class SheetArea
        Public ReadOnly Property Rows As New ItemList(Of Row)
        Public ReadOnly Property Columns As New ItemList(Of Column)
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public ReadOnly Property Cells As CellList

        Public Sub New()
            Cells = New CellList(Me)
        End Sub

        Friend Function FindCell(row As Integer, column As Integer) As Cell
            Dim r = Rows.Find(row), x As Cell = Nothing
            If r IsNot Nothing Then r.Cells.TryGetValue(column, x)
            Return x
        End Function

        ''' <summary>The style in force at a cell: its own, then its row's, its column's and the area default.</summary>
        Friend Function StyleAt(row As Integer, column As Integer) As StyleInfo
            Dim s As New StyleInfo
            For Each x In New StyleInfo() {FindCell(row, column), Rows.Find(row), Columns.Find(column), DefaultStyle}
                If x Is Nothing Then Continue For
                If s.Font Is Nothing Then s.Font = x.Font
                If s.CellType Is Nothing Then s.CellType = x.CellType
                If s.BackColor.IsEmpty Then s.BackColor = x.BackColor
                If s.ForeColor.IsEmpty Then s.ForeColor = x.ForeColor
                If s.Locked Is Nothing Then s.Locked = x.Locked
                If s.HorizontalAlignment Is Nothing Then s.HorizontalAlignment = x.HorizontalAlignment
                If s.VerticalAlignment Is Nothing Then s.VerticalAlignment = x.VerticalAlignment
            Next
            Return s
        End Function
    End Class

    Public Class SheetHeader
        Inherits SheetArea
        Public Property Visible As Boolean = True
    End Class

    Public Class PrintSettings
        Public Property Footer As String
        Public Property Header As String
        Public Property JobName As String
        Public Property Printer As String
        Public Property ShowColumnHeaders As Boolean
        Public Property ShowGrid As Boolean
        Public Property ShowPrintDialog As Boolean
        Public Property ShowRowHeaders As Boolean
        Public Property ShowShadows As Boolean
    End Class

    Public Class SheetView
        Inherits SheetArea
        Implements System.ComponentModel.ISupportInitialize

        Private nRowCount As Integer
        Friend ReadOnly SelectedRows As New HashSet(Of Integer)

        Public Property SheetName As String
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property ColumnCount As Integer
        Public Property FrozenRowCount As Integer
        Public Property FrozenColumnCount As Integer
        Private eMode As OperationMode
        Public Property OperationMode As OperationMode
            Get
                Return eMode
            End Get
            Set(value As OperationMode)
                ' A read-only sheet holds no selection.
                If value = OperationMode.[ReadOnly] Then SelectedRows.Clear()
                eMode = value
            End Set
        End Property
        Public Property SelectionPolicy As Model.SelectionPolicy
        Public Property SelectionUnit As Model.SelectionUnit
        Public Property HorizontalGridLine As GridLine
        Public Property VerticalGridLine As GridLine
        Public Property ActiveSkin As SheetSkin
        Public Property ActiveRowIndex As Integer
        Public Property ActiveColumnIndex As Integer
        Public ReadOnly Property ColumnHeader As New SheetHeader
        Public ReadOnly Property RowHeader As New SheetHeader
        Public ReadOnly Property SheetCornerStyle As New StyleInfo
        Public ReadOnly Property PrintInfo As New PrintSettings

        Public Sub New()
            Reset()
        End Sub

        ''' <summary>
        ''' Empties the sheet. It then has 500 rows, as the designer sets styles on up to 500 rows of the sheets that
        ''' keep this count, and as many columns.
        ''' </summary>
        Public Sub Reset()
            Rows.Items.Clear()
            Columns.Items.Clear()
            SelectedRows.Clear()
            nRowCount = 500
            ColumnCount = 500
        End Sub

        Public Property RowCount As Integer
            Get
                Return nRowCount
            End Get
            Set(value As Integer)
                ' Rows cut off go with their contents.
                If value < nRowCount AndAlso value < Rows.Items.Count Then Rows.Items.RemoveRange(value, Rows.Items.Count - value)
                nRowCount = value
            End Set
        End Property

        Public ReadOnly Property ActiveRow As Row
            Get
                Return Rows.Get(ActiveRowIndex)
            End Get
        End Property

        Public Function GetText(row As Integer, column As Integer) As String
            Dim x = FindCell(row, column)
            Return If(x Is Nothing, "", x.Text)
        End Function

        Public Sub SetText(row As Integer, column As Integer, text As String)
            Cells.Get(row, column).Value = text
        End Sub

        Public Function GetValue(row As Integer, column As Integer) As Object
            Return FindCell(row, column)?.Value
        End Function

        Public Sub SetValue(row As Integer, column As Integer, value As Object)
            Cells.Get(row, column).Value = value
        End Sub

        Public Function GetCellType(row As Integer, column As Integer) As Global.FarPoint.Win.Spread.CellType.CellTypeBase
            Return StyleAt(row, column).CellType
        End Function

        ''' <summary>Row modes select the active row; the multi-row modes keep the rows the user picked.</summary>
        Public Function IsSelected(row As Integer, column As Integer) As Boolean
            If row >= RowCount Then Return False
            If OperationMode = OperationMode.RowMode OrElse OperationMode = OperationMode.SingleSelect Then Return row = ActiveRowIndex
            Return SelectedRows.Contains(row)
        End Function

        Public Sub SetActiveCell(row As Integer, column As Integer)
            ActiveRowIndex = row
            ActiveColumnIndex = column
        End Sub

        Public Sub ClearRange(row As Integer, column As Integer, rowTotal As Integer, columnTotal As Integer, dataOnly As Boolean)
            For r = row To Math.Min(row + rowTotal, Rows.Items.Count) - 1
                For c = column To column + columnTotal - 1
                    If Not dataOnly Then
                        Rows.Items(r).Cells.Remove(c)
                    ElseIf Rows.Items(r).Cells.ContainsKey(c) Then
                        Rows.Items(r).Cells(c).Value = Nothing
                    End If
                Next
            Next
        End Sub

        Public Sub AddRows(row As Integer, count As Integer)
            For i = 1 To count
                If row < Rows.Items.Count Then Rows.Items.Insert(row, New Row)
            Next
            nRowCount += count
        End Sub

        Public Sub RemoveRows(row As Integer, count As Integer)
            If row < Rows.Items.Count Then Rows.Items.RemoveRange(row, Math.Min(count, Rows.Items.Count - row))
            nRowCount -= count
        End Sub

        Public Sub SetRowHeight(row As Integer, height As Single)
            Rows.Get(row).Height = height
        End Sub

        Public Sub SetRowSizeable(row As Integer, sizeable As Boolean)
            Rows.Get(row).Resizable = sizeable
        End Sub

        Public Sub SortRows(column As Integer, ascending As Boolean, showIndicator As Boolean)
            ' The showIndicator argument is ignored here, so no column's SortIndicator changes. In
            ' Spread, a True value shows the sort indicator in that column's header.
            SortRows(0, RowCount, {New SortInfo(column, ascending, Comparer.Default)})
        End Sub

        ''' <summary>Sorts rows by the values of the key columns in turn. Rows with equal keys keep their order.</summary>
        Public Sub SortRows(row As Integer, count As Integer, sortInfo As SortInfo())
            If count <= 0 Then Return
            Rows.Get(row + count - 1)
            Dim part = Rows.Items.GetRange(row, count)
            For i = 1 To count - 1
                Dim x = part(i), j = i - 1
                While j >= 0 AndAlso Compare(part(j), x, sortInfo) > 0
                    part(j + 1) = part(j)
                    j -= 1
                End While
                part(j + 1) = x
            Next
            For i = 0 To count - 1
                Rows.Items(row + i) = part(i)
            Next
        End Sub

        Private Shared Function Compare(a As Row, b As Row, keys As SortInfo()) As Integer
            For Each k In keys
                If k Is Nothing Then Continue For
                Dim x As Cell = Nothing, y As Cell = Nothing
                a.Cells.TryGetValue(k.Index, x)
                b.Cells.TryGetValue(k.Index, y)
                Dim n = k.Comparer.Compare(x?.Value, y?.Value)
                If n <> 0 Then Return If(k.Ascending, n, -n)
            Next
            Return 0
        End Function

        ' The sheet is ready as soon as it is made.
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GridLine
        Friend ReadOnly Type As GridLineType

        Public Sub New(type As GridLineType)
            Me.Type = type
        End Sub
    End Class

    ''' <summary>Kept by name only: the grid draws in its own colours.</summary>
    Public Class SheetSkin
        Friend ReadOnly Name As String

        Public Sub New(name As String, color1 As Color, color2 As Color, color3 As Color, color4 As Color, gridLines As GridLines,
                       color5 As Color, color6 As Color, color7 As Color, color8 As Color, color9 As Color, color10 As Color,
                       flag1 As Boolean, flag2 As Boolean, flag3 As Boolean, flag4 As Boolean, flag5 As Boolean)
            Me.Name = name
        End Sub
    End Class

    Public Class SortInfo
        Friend ReadOnly Index As Integer
        Friend ReadOnly Ascending As Boolean
        Friend ReadOnly Comparer As IComparer

        Public Sub New(index As Integer, ascending As Boolean, comparer As IComparer)
            Me.Index = index
            Me.Ascending = ascending
            Me.Comparer = comparer
        End Sub
    End Class

End Namespace
