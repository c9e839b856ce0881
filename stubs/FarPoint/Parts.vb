' Stands in for the FarPoint Spread grid: its event data, cell types, borders, combo editor and enumerations,
' written from the program's calls.
Namespace FarPoint.Win

    ''' <summary>The combo editor of a combo cell. DropDown can be cancelled.</summary>
    Public Class FpCombo
        Inherits ComboBox
        Public Shadows Event DropDown(sender As Object, e As DropDownEventArgs)

        Protected Overrides Sub OnDropDown(e As EventArgs)
            MyBase.OnDropDown(e)
            Dim a As New DropDownEventArgs
            RaiseEvent DropDown(Me, a)
            If a.Cancel Then BeginInvoke(New MethodInvoker(Sub() DroppedDown = False))
        End Sub

        ''' <summary>The grid acts on some keys itself; it hands them on here first, so KeyDown still sees them.</summary>
        Friend Sub KeyFromGrid(e As KeyEventArgs)
            OnKeyDown(e)
        End Sub
    End Class

    Public Class DropDownEventArgs
        Inherits EventArgs
        Public Property Cancel As Boolean
    End Class

    Public Class ComplexBorderSide
        Friend ReadOnly Style As ComplexBorderSideStyle

        Public Sub New(style As ComplexBorderSideStyle)
            Me.Style = style
        End Sub
    End Class

    Public Class ComplexBorder
        Friend ReadOnly Sides As ComplexBorderSide()

        Public Sub New(side As ComplexBorderSide)
            Me.New(side, side, side, side)
        End Sub

        Public Sub New(left As ComplexBorderSide, top As ComplexBorderSide, right As ComplexBorderSide, bottom As ComplexBorderSide)
            Sides = {left, top, right, bottom}
        End Sub
    End Class

    ''' <summary>A style without a name here (the designer also writes 6) is drawn as a thin line.</summary>
    Public Enum ComplexBorderSideStyle
        None
        ThinLine
        ThinSolidLine
        ThinDashedLine
        DoubleLine
        Dashed
    End Enum

    Public Enum ButtonAlign
        Left
        Right
    End Enum

    Public Enum ListAlignment
        Right = 1
    End Enum

End Namespace

Namespace FarPoint.Win.Spread

    Public Class CellClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property ColumnHeader As Boolean

        Public Sub New(row As Integer, column As Integer, columnHeader As Boolean)
            Me.Row = row
            Me.Column = column
            Me.ColumnHeader = columnHeader
        End Sub
    End Class

    Public Class LeaveCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property NewRow As Integer

        Public Sub New(row As Integer, column As Integer, newRow As Integer)
            Me.Row = row
            Me.Column = column
            Me.NewRow = newRow
        End Sub
    End Class

    Public Class EditorNotifyEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer

        Public Sub New(row As Integer, column As Integer)
            Me.Row = row
            Me.Column = column
        End Sub
    End Class

    Public Class ChangeEventArgs
        Inherits EditorNotifyEventArgs

        Public Sub New(row As Integer, column As Integer)
            MyBase.New(row, column)
        End Sub
    End Class

    Public Class AdvanceEventArgs
        Inherits EventArgs
        Public ReadOnly Property AdvanceNext As Boolean
        Public Property Cancel As Boolean

        Public Sub New(advanceNext As Boolean)
            Me.AdvanceNext = advanceNext
        End Sub
    End Class

    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        Top
        Center
        Bottom
    End Enum

    Public Enum OperationMode
        Normal
        [ReadOnly]
        RowMode
        SingleSelect
        MultiSelect
        ExtendedSelect
    End Enum

    ''' <summary>The designer writes Never as 2.</summary>
    Public Enum ScrollBarPolicy
        AsNeeded
        Always
        Never
    End Enum

    <Flags>
    Public Enum SelectionBlockOptions
        None = 0
        Rows = 1
        Columns = 2
    End Enum

    Public Enum GridLineType
        None
    End Enum

    Public Enum GridLines
        Both
    End Enum

End Namespace

Namespace FarPoint.Win.Spread.Model

    Public Enum SortIndicator
        None
        Ascending
    End Enum

    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum

    Public Enum SelectionPolicy
        [Single]
    End Enum

    Public Enum SelectionUnit
        Row
    End Enum

End Namespace

Namespace FarPoint.Win.Spread.CellType

    Public MustInherit Class CellTypeBase
    End Class

    Public Class TextCellType
        Inherits CellTypeBase
        Public Property MaxLength As Integer
        Public Property CharacterSet As CharacterSet
    End Class

    Public Class CheckBoxCellType
        Inherits CellTypeBase
    End Class

    Public Class ComboBoxCellType
        Inherits CellTypeBase
        Public Property Items As String()
        Public Property ButtonAlign As FarPoint.Win.ButtonAlign
        Public Property ListAlignment As FarPoint.Win.ListAlignment
    End Class

    Public Enum CharacterSet
        Numeric = 1
    End Enum

End Namespace
