' Stand-in for the Infragistics band summaries and group-by sorting of the Grid program, written from the program's calls:
' summaries are computed over the visible rows and shown in a footer line under the grid; a group-by column sorts the bound list.
Namespace Infragistics.Win.UltraWinGrid
    Partial Public Class UltraGridBand
        Private _summaries As SummariesCollection
        Private _sortedColumns As SortedColumnsCollection
        Private _footerCaption As String

        Public ReadOnly Property Summaries As SummariesCollection
            Get
                If _summaries Is Nothing Then _summaries = New SummariesCollection(Me)
                Return _summaries
            End Get
        End Property
        Public ReadOnly Property SortedColumns As SortedColumnsCollection
            Get
                If _sortedColumns Is Nothing Then _sortedColumns = New SortedColumnsCollection(Me)
                Return _sortedColumns
            End Get
        End Property
        Public Property SummaryFooterCaption As String
            Get
                Return _footerCaption
            End Get
            Set(ByVal value As String)
                _footerCaption = value
                RefreshFooter()
            End Set
        End Property

        Friend Sub RefreshFooter()
            If Layout IsNot Nothing Then Layout.Grid.InvalidateView()
        End Sub

        ' The footer line: caption and each summary's DisplayFormat over the visible rows; Nothing without summaries.
        Friend Function FooterText() As String
            If _summaries Is Nothing OrElse _summaries.Items.Count = 0 OrElse Layout Is Nothing Then Return Nothing
            Dim rows = Layout.Grid.Rows.Items.Where(Function(r) Not r.FilteredOut).ToList()
            Dim parts As New List(Of String)
            If Not String.IsNullOrEmpty(_footerCaption) Then parts.Add(_footerCaption)
            ' All summaries are joined into one text line with Left ones first, not placed under
            ' their columns at Left, Center or Right as in Infragistics.
            For Each s In _summaries.Items.OrderBy(Function(x) If(x.Position = SummaryPosition.Left, 0, 1))
                parts.Add(s.Text(rows))
            Next
            Return String.Join("    ", parts)
        End Function
    End Class

    Public Class SummariesCollection
        Private ReadOnly _band As UltraGridBand
        Friend ReadOnly Items As New List(Of SummarySettings)
        Friend Sub New(ByVal band As UltraGridBand)
            _band = band
        End Sub
        Public Function Add(ByVal key As String, ByVal type As SummaryType, ByVal column As UltraGridColumn, ByVal position As SummaryPosition) As SummarySettings
            Dim s As SummarySettings = Items.Find(Function(x) x.Key = key AndAlso x.Type = type AndAlso x.Column Is column AndAlso x.Position = position)
            If s Is Nothing Then
                s = New SummarySettings(_band, key, type, column, position)
                Items.Add(s)
                _band.RefreshFooter()
            End If
            Return s
        End Function
        Public Function Add(ByVal type As SummaryType, ByVal column As UltraGridColumn, ByVal position As SummaryPosition) As SummarySettings
            Return Add(Nothing, type, column, position)
        End Function
    End Class

    Public Class SummarySettings
        Private ReadOnly _band As UltraGridBand
        Private _displayFormat As String = "{0}"
        Friend ReadOnly Key As String
        Friend ReadOnly Type As SummaryType
        Friend ReadOnly Column As UltraGridColumn
        Friend ReadOnly Position As SummaryPosition

        Friend Sub New(ByVal band As UltraGridBand, ByVal key As String, ByVal type As SummaryType, ByVal column As UltraGridColumn, ByVal position As SummaryPosition)
            _band = band
            Me.Key = key
            Me.Type = type
            Me.Column = column
            Me.Position = position
        End Sub
        ''' <summary>.NET composite format; {0} is the summary value.</summary>
        Public Property DisplayFormat As String
            Get
                Return _displayFormat
            End Get
            Set(ByVal value As String)
                _displayFormat = value
                _band.RefreshFooter()
            End Set
        End Property

        Friend Function Text(ByVal rows As List(Of UltraGridRow)) As String
            Dim value As Object
            ' Every type other than Count gives the plain sum of the numeric, non-null cells,
            ' unlike Infragistics, which computes each SummaryType. For example, Average over 2
            ' and 4 shows 6 here, not 3.
            If Type = SummaryType.Count Then
                value = rows.Count
            Else
                Dim sum As Decimal = 0
                For Each r In rows
                    Dim v As Object = r.Cells.CellFor(Column).Value
                    If Not IsDBNull(v) AndAlso IsNumeric(v) Then sum += Convert.ToDecimal(v)
                Next
                value = sum
            End If
            Return String.Format(Globalization.CultureInfo.CurrentCulture, _displayFormat, value)
        End Function
    End Class

    ''' <summary>Sorting by a column sorts the bound list itself, so row indexes stay the list positions.</summary>
    Public Class SortedColumnsCollection
        Private ReadOnly _band As UltraGridBand
        Friend Sorted As Boolean
        Friend Sub New(ByVal band As UltraGridBand)
            _band = band
        End Sub
        ''' <summary>
        ''' The groupBy argument is ignored, and each call replaces the previous sort with one on
        ''' this column alone; nothing happens when the bound list cannot sort. In Infragistics, Add
        ''' appends a sort level and groupBy builds group-by rows.
        ''' </summary>
        Public Sub Add(ByVal key As String, ByVal descending As Boolean, ByVal groupBy As Boolean)
            Dim c As UltraGridColumn = _band.Columns(key)
            Dim list As IBindingList = BoundList()
            If list Is Nothing OrElse Not list.SupportsSorting OrElse c.Descriptor Is Nothing Then Return
            list.ApplySort(c.Descriptor, If(descending, ListSortDirection.Descending, ListSortDirection.Ascending))
            Sorted = True
        End Sub
        Friend Sub Clear()
            Dim list As IBindingList = BoundList()
            If Sorted AndAlso list IsNot Nothing Then list.RemoveSort()
            Sorted = False
        End Sub
        Private Function BoundList() As IBindingList
            If _band.Layout Is Nothing OrElse _band.Layout.Grid.CM Is Nothing Then Return Nothing
            Return TryCast(_band.Layout.Grid.CM.List, IBindingList)
        End Function
    End Class

    Partial Public Class UltraGridLayout
        ''' <summary>
        ''' This removes the whole sort applied through SortedColumns, not just the group-by columns
        ''' as Infragistics does.
        ''' </summary>
        Public Sub ClearGroupByColumns()
            Band0.SortedColumns.Clear()
        End Sub
    End Class

    Partial Public Class RowsCollection
        ''' <summary>Group-by rows are not drawn as collapsible groups here, so every row is already shown.</summary>
        Public Sub ExpandAll(ByVal recursive As Boolean)
            ' The recursive argument is ignored, and this only repaints.
            Grid.InvalidateView()
        End Sub
    End Class

    Partial Public Class UltraGridBase
        Private _footer As Label

        ' Declared by the grid core; runs whenever the rows' display is renewed.
        Private Sub RowsChanged()
            Dim text As String = DisplayLayout.Band0.FooterText()
            If text Is Nothing Then
                If _footer IsNot Nothing Then _footer.Visible = False
                Return
            End If
            If _footer Is Nothing Then
                _footer = New Label With {.Dock = DockStyle.Bottom, .Height = 20, .TextAlign = ContentAlignment.MiddleLeft, .BorderStyle = BorderStyle.FixedSingle}
                Controls.Add(_footer)
            End If
            _footer.Text = text
            _footer.Visible = True
        End Sub
    End Class
End Namespace
