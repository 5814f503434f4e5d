' Stand-in for ComponentOne's C1FlexGrid (C1.Win.C1FlexGrid), used here only as a grid that holds
' values: a new grid has row 0 and ten columns, and a cell that was never set is Nothing.
Namespace C1.Win.C1FlexGrid

    Public Enum AllowMergingEnum
        None
        Nodes
    End Enum

    ''' <summary>
    ''' Unlike ComponentOne's C1FlexGrid, which is a Windows Forms control that draws its cells,
    ''' this stub is a plain class that only stores values, so AllowMerging and Styles change
    ''' nothing here.
    ''' </summary>
    Public Class C1FlexGrid
        Public ReadOnly Property Rows As RowCollection
        Public ReadOnly Property Cols As New ColumnCollection
        Public ReadOnly Property Styles As New CellStyleCollection
        Public Property AllowMerging As AllowMergingEnum

        Public Sub New()
            Rows = New RowCollection(Me)
            Rows.Add()
        End Sub

        Default Public Property Item(row As Integer, col As Integer) As Object
            Get
                Return Rows(row)(col)
            End Get
            Set(value As Object)
                Rows(row)(col) = value
            End Set
        End Property
    End Class

    Public Class RowCollection
        Inherits List(Of Row)
        Private ReadOnly _grid As C1FlexGrid

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        Public Overloads Function Add() As Row
            Dim row As New Row(_grid)
            Add(row)
            Return row
        End Function
    End Class

    Public Class Row
        Private ReadOnly _grid As C1FlexGrid
        Private ReadOnly _values As New Dictionary(Of Integer, Object)
        Public Property Style As CellStyle

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return _grid.Rows.IndexOf(Me)
            End Get
        End Property

        Default Public Property Item(col As Integer) As Object
            Get
                Dim value As Object = Nothing
                _values.TryGetValue(CheckColumn(col), value)
                Return value
            End Get
            Set(value As Object)
                _values(CheckColumn(col)) = value
            End Set
        End Property

        Private Function CheckColumn(col As Integer) As Integer
            If col < 0 OrElse col >= _grid.Cols.Count Then Throw New ArgumentOutOfRangeException("col", "The grid has " & _grid.Cols.Count & " columns.")
            Return col
        End Function
    End Class

    Public Class ColumnCollection
        Public Property Count As Integer = 10
    End Class

    Public Class CellStyle
        Friend Name As String
    End Class

    Public Class CellStyleCollection
        Private ReadOnly _styles As New Dictionary(Of String, CellStyle)

        Default Public ReadOnly Property Item(name As String) As CellStyle
            Get
                If Not _styles.ContainsKey(name) Then _styles(name) = New CellStyle With {.Name = name}
                Return _styles(name)
            End Get
        End Property
    End Class

End Namespace
