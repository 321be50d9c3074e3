' Stand-in for the Infragistics UltraWinGrid rows, cells and selection of the program, written from the program's calls.
' A row wraps one item of the bound list (a DataRowView for DataTable/DataView/BindingSource sources); its Index is the list position.
Namespace Infragistics.Win.UltraWinGrid
    Partial Public Class RowsCollection
        Implements IEnumerable
        Private ReadOnly _grid As UltraGridBase
        Friend Items As New List(Of UltraGridRow)

        Friend Sub New(ByVal grid As UltraGridBase)
            _grid = grid
        End Sub
        Friend ReadOnly Property Grid As UltraGridBase
            Get
                Return _grid
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridRow
            Get
                _grid.EnsureInit(Items(index))
                Return Items(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property
        Public ReadOnly Property Band As UltraGridBand
            Get
                Return _grid.DisplayLayout.Bands(0)
            End Get
        End Property
        Public Property AddRowModifiedByUser As Boolean
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim a As UltraGridRow() = Items.ToArray()
            For Each r As UltraGridRow In a
                _grid.EnsureInit(r)
            Next
            Return a.GetEnumerator()
        End Function
    End Class

    Public Class UltraGridRow
        Private ReadOnly _grid As UltraGridBase
        Private ReadOnly _cells As CellsCollection
        Friend ListObjectF As Object
        Friend IndexF As Integer = -1
        Friend FilteredOut As Boolean
        Friend InitPending As Boolean
        Friend InitDone As Boolean

        Friend Sub New(ByVal grid As UltraGridBase, ByVal listObject As Object)
            _grid = grid
            ListObjectF = listObject
            _cells = New CellsCollection(Me)
        End Sub
        Friend ReadOnly Property Grid As UltraGridBase
            Get
                Return _grid
            End Get
        End Property
        Public ReadOnly Property Cells As CellsCollection
            Get
                Return _cells
            End Get
        End Property
        ''' <summary>Position in the bound list (equal to the BindingSource position); -1 for a row that is not a data row.</summary>
        Public ReadOnly Property Index As Integer
            Get
                ' This is the position in the bound list. In Infragistics, Index is the row's
                ' position within its rows collection and ListIndex gives the list position, so
                ' there the two can differ.
                Return IndexF
            End Get
        End Property
        Public ReadOnly Property Band As UltraGridBand
            Get
                Return _grid.DisplayLayout.Bands(0)
            End Get
        End Property
        Public ReadOnly Property ListObject As Object
            Get
                Return ListObjectF
            End Get
        End Property
        Public ReadOnly Property IsFilteredOut As Boolean
            Get
                Return FilteredOut
            End Get
        End Property
        ''' <summary>
        ''' This is true for any row without a list position, whereas Infragistics marks only the
        ''' filler rows drawn when empty rows are shown.
        ''' </summary>
        Public ReadOnly Property IsEmptyRow As Boolean
            Get
                Return IndexF < 0
            End Get
        End Property
        ''' <summary>Deletes the row from the bound list after the (customized) delete prompt; False if not deleted.</summary>
        Public Function Delete() As Boolean
            Return _grid.DeleteRowsCore(New List(Of UltraGridRow) From {Me})
        End Function
        ''' <summary>
        ''' The sibling argument is ignored, so this always returns the following row, or Nothing
        ''' after the last row or for a row not in Rows (IndexOf gives -1, so i is 0). For example,
        ''' the row at position 2 of 5 yields row 3 even for SiblingRow.Previous, while Infragistics
        ''' honours First, Last, Previous and Next.
        ''' </summary>
        Public Function GetSibling(ByVal sibling As SiblingRow) As UltraGridRow
            Dim i As Integer = _grid.Rows.Items.IndexOf(Me) + 1
            Return If(i > 0 AndAlso i < _grid.Rows.Count, _grid.Rows(i), Nothing)
        End Function
    End Class

    Public Class CellsCollection
        Implements IEnumerable
        Private ReadOnly _row As UltraGridRow
        Private ReadOnly _cells As New Dictionary(Of UltraGridColumn, UltraGridCell)
        Friend Sub New(ByVal row As UltraGridRow)
            _row = row
        End Sub
        Private Function CellOf(ByVal c As UltraGridColumn) As UltraGridCell
            Dim cell As UltraGridCell = Nothing
            If Not _cells.TryGetValue(c, cell) Then
                cell = New UltraGridCell(_row, c)
                _cells(c) = cell
            End If
            Return cell
        End Function
        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridCell
            Get
                Return CellOf(_row.Band.Columns(key))
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridCell
            Get
                Return CellOf(_row.Band.Columns(index))
            End Get
        End Property
        Friend Function CellFor(ByVal column As UltraGridColumn) As UltraGridCell
            Return CellOf(column)
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return _row.Band.Columns.Count
            End Get
        End Property
        Public Function Exists(ByVal key As String) As Boolean
            Return _row.Band.Columns.Find(key) IsNot Nothing
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim l As New List(Of UltraGridCell)
            For Each c As UltraGridColumn In _row.Band.Columns.Items
                l.Add(CellOf(c))
            Next
            Return l.GetEnumerator()
        End Function
    End Class

    Public Class UltraGridCell
        Private ReadOnly _row As UltraGridRow
        Private ReadOnly _column As UltraGridColumn
        Friend Sub New(ByVal row As UltraGridRow, ByVal column As UltraGridColumn)
            _row = row
            _column = column
        End Sub
        Public ReadOnly Property Row As UltraGridRow
            Get
                Return _row
            End Get
        End Property
        Public ReadOnly Property Column As UltraGridColumn
            Get
                Return _column
            End Get
        End Property
        Private ReadOnly Property Grid As UltraGridBase
            Get
                Return _row.Grid
            End Get
        End Property

        ''' <summary>The bound item's field (DBNull for nulls); a value set is converted to the column's type (text in the current culture).</summary>
        Public Property Value As Object
            Get
                If _column.Descriptor Is Nothing OrElse _row.ListObjectF Is Nothing Then Return DBNull.Value
                Dim v As Object = _column.Descriptor.GetValue(_row.ListObjectF)
                Return If(v, DBNull.Value)
            End Get
            Set(ByVal value As Object)
                Grid.WriteCell(Me, UltraGridBase.ConvertValue(value, _column.DataType))
            End Set
        End Property

        ''' <summary>The live editor text while edited; otherwise the value as shown (DisplayMember text for drop-down columns).</summary>
        Public ReadOnly Property Text As String
            Get
                If IsInEditMode Then Return Grid.Editor.Text
                Return Grid.DisplayText(Me)
            End Get
        End Property
        Public ReadOnly Property IsActiveCell As Boolean
            Get
                Return Grid.ActiveCellF Is Me
            End Get
        End Property
        Public ReadOnly Property IsInEditMode As Boolean
            Get
                Return Grid.EditCell Is Me
            End Get
        End Property
        Public ReadOnly Property DroppedDown As Boolean
            Get
                Return IsInEditMode AndAlso Grid.ListOpen
            End Get
        End Property
        Public ReadOnly Property CanEnterEditMode As Boolean
            Get
                Return _row.IndexF >= 0 AndAlso Grid.AllowUpdateResolved AndAlso (_column.Descriptor Is Nothing OrElse Not _column.Descriptor.IsReadOnly)
            End Get
        End Property
        Public ReadOnly Property EditorResolved As EmbeddableEditorBase
            Get
                ' Every cell gets the grid's single editor object whatever its column, whereas
                ' Infragistics resolves the editor from the cell's column and override settings.
                Return Grid.EditorObject
            End Get
        End Property
    End Class

    ''' <summary>What the user has selected in the grid.</summary>
    Public Class Selected
        ''' <summary>
        ''' Only Rows and Cells are offered here, while Infragistics' Selected also has Columns.
        ''' </summary>
        Private ReadOnly _grid As UltraGridBase
        Friend Sub New(ByVal grid As UltraGridBase)
            _grid = grid
            Rows = New SelectedRowsCollection(grid)
            Cells = New SelectedCellsCollection(grid)
        End Sub
        Public ReadOnly Property Rows As SelectedRowsCollection
        Public ReadOnly Property Cells As SelectedCellsCollection
    End Class
    Public Class SelectedRowsCollection
        Implements IEnumerable
        Private ReadOnly _grid As UltraGridBase
        Friend Sub New(ByVal grid As UltraGridBase)
            _grid = grid
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return _grid.SelectedRowList().Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _grid.SelectedRowList().GetEnumerator()
        End Function
    End Class
    Public Class SelectedCellsCollection
        Implements IEnumerable
        Private ReadOnly _grid As UltraGridBase
        Friend Sub New(ByVal grid As UltraGridBase)
            _grid = grid
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return _grid.SelectedCellList().Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _grid.SelectedCellList().GetEnumerator()
        End Function
    End Class
End Namespace
