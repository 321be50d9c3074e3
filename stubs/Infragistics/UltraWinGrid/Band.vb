' Stand-in for the Infragistics UltraWinGrid band and column objects of the program, written from the program's calls.
' Band 0's columns come from the bound list's item properties; designer columns merge into them by key.
Namespace Infragistics.Win.UltraWinGrid
    Partial Public Class UltraGridBand
        Private _layout As UltraGridLayout
        Private ReadOnly _columns As ColumnsCollection
        Private _override As New UltraGridOverride
        Private ReadOnly _key As String

        ''' <summary>
        ''' parentIndex is ignored, so every band here stands alone, whereas Infragistics uses it to
        ''' link the band to its parent band.
        ''' </summary>
        Public Sub New(ByVal key As String, ByVal parentIndex As Integer)
            _key = key
            _columns = New ColumnsCollection(Me)
        End Sub
        Friend Sub New(ByVal layout As UltraGridLayout)
            Me.New("", -1)
            _layout = layout
        End Sub

        ''' <summary>The layout (and through it the control) this band belongs to; Nothing for a designer band.</summary>
        Friend ReadOnly Property Layout As UltraGridLayout
            Get
                Return _layout
            End Get
        End Property
        Friend ReadOnly Property Key As String
            Get
                Return _key
            End Get
        End Property
        Public ReadOnly Property Columns As ColumnsCollection
            Get
                Return _columns
            End Get
        End Property
        Public ReadOnly Property Override As UltraGridOverride
            Get
                Return _override
            End Get
        End Property
        Public ReadOnly Property CardSettings As New CardSettings
        Public Property ColHeadersVisible As Boolean = True

        ''' <summary>
        ''' All three arguments are ignored. A band with a layout resizes the whole grid view, and a
        ''' designer band does nothing. Infragistics instead sizes this band's columns by the given
        ''' size type, header choice and hidden-column choice.
        ''' </summary>
        Public Sub PerformAutoResizeColumns(ByVal sizeHiddenColumns As Boolean, ByVal autoSizeType As PerformAutoSizeType, ByVal includeHeader As Boolean)
            If _layout IsNot Nothing Then _layout.Grid.AutoResizeView()
        End Sub

        ''' <summary>Adds a new row to the bound list; it becomes Rows(Rows.Count - 1) and the active row.</summary>
        Public Function AddNew() As UltraGridRow
            If _layout Is Nothing Then Throw New InvalidOperationException("The band is not bound.")
            Return _layout.Grid.AddNewRow()
        End Function

        ''' <summary>Builds band 0's columns from the list's item properties, keeping the column objects whose key stays.</summary>
        Friend Sub BuildColumns(ByVal props As PropertyDescriptorCollection)
            Dim old As New Dictionary(Of String, UltraGridColumn)(StringComparer.OrdinalIgnoreCase)
            For Each c As UltraGridColumn In _columns.Items
                old(c.Key) = c
            Next
            _columns.Items.Clear()
            For Each pd As PropertyDescriptor In props
                ' List-typed properties are skipped, so no child band is built for them, unlike
                ' the Infragistics grid, which shows such properties as child bands.
                If GetType(IList).IsAssignableFrom(pd.PropertyType) Then Continue For
                Dim c As UltraGridColumn = Nothing
                Dim isNew As Boolean = Not old.TryGetValue(pd.Name, c)
                If isNew Then c = New UltraGridColumn(pd.Name)
                c.Attach(Me, pd, _columns.Items.Count)
                _columns.Items.Add(c)
                If isNew AndAlso _layout IsNot Nothing Then
                    For Each b As UltraGridBand In _layout.SerializedBands
                        MergeColumn(b, c)
                    Next
                End If
            Next
        End Sub

        Friend Sub MergeSerialized(ByVal band As UltraGridBand, ByVal onlyColumns As Boolean)
            For Each c As UltraGridColumn In _columns.Items
                MergeColumn(band, c)
            Next
            If Not onlyColumns Then
                _override = band.Override
                If _layout IsNot Nothing Then _override.Owner = _layout.Grid
                _CardSettings = band.CardSettings
            End If
            If _layout IsNot Nothing Then _layout.Grid.InvalidateView()
        End Sub

        Private Shared Sub MergeColumn(ByVal band As UltraGridBand, ByVal c As UltraGridColumn)
            Dim s As UltraGridColumn = band.Columns.Find(c.Key)
            If s IsNot Nothing Then c.CopySettings(s)
        End Sub
    End Class

    Public Class CardSettings
        Public Property CardScrollbars As CardScrollbars
        Public Property AutoFit As Boolean
        Public Property MaxCardAreaCols As Integer
        Public Property MaxCardAreaRows As Integer
        Public Property Style As CardStyle
    End Class

    Public Class ColumnsCollection
        Implements IEnumerable
        Friend ReadOnly Items As New List(Of UltraGridColumn)
        Private ReadOnly _band As UltraGridBand
        Friend Sub New(ByVal band As UltraGridBand)
            _band = band
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridColumn
            Get
                Return Items(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridColumn
            Get
                Dim c As UltraGridColumn = Find(key)
                If c Is Nothing Then Throw New ArgumentException("Key not found: " & key, "key")
                Return c
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property
        ''' <summary>Designer columns; on a bound band only their settings are merged in by key.</summary>
        Public Sub AddRange(ByVal columns As Object())
            For Each c As UltraGridColumn In columns
                Dim bound As UltraGridColumn = Find(c.Key)
                If bound IsNot Nothing AndAlso bound IsNot c Then
                    bound.CopySettings(c)
                Else
                    c.Attach(_band, Nothing, Items.Count)
                    Items.Add(c)
                End If
            Next
        End Sub
        Friend Function Find(ByVal key As String) As UltraGridColumn
            For Each c As UltraGridColumn In Items
                If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Public Class ColumnHeader
        Private ReadOnly _column As UltraGridColumn
        Private _caption As String
        Private _pos As Integer = -1
        Friend Sub New(ByVal column As UltraGridColumn)
            _column = column
        End Sub
        Public Property Caption As String
            Get
                Return If(_caption, _column.Key)
            End Get
            Set(ByVal value As String)
                _caption = value
                _column.Changed()
            End Set
        End Property
        Public Property VisiblePosition As Integer
            Get
                Return If(_pos < 0, _column.Index, _pos)
            End Get
            Set(ByVal value As Integer)
                _pos = value
                _column.Changed()
            End Set
        End Property
        Friend ReadOnly Property CaptionSet As Boolean
            Get
                Return _caption IsNot Nothing
            End Get
        End Property
        Friend ReadOnly Property PositionSet As Boolean
            Get
                Return _pos >= 0
            End Get
        End Property
    End Class

    Public Class RowLayoutColumnInfo
        Public Property OriginX As Integer
        Public Property OriginY As Integer
        Public Property SpanX As Integer
        Public Property SpanY As Integer
    End Class

    Public Class UltraGridColumn
        Private ReadOnly _key As String
        Private _band As UltraGridBand
        Private _index As Integer
        Private _hidden As Boolean
        Private _width As Integer
        Private _valueList As Object
        Private _valueListName As String
        Friend Descriptor As PropertyDescriptor

        Public Sub New(ByVal key As String)
            _key = key
            Header = New ColumnHeader(Me)
        End Sub
        ''' <summary>valueListName: the Name of the UltraDropDown on the form that serves as this column's value list.</summary>
        Public Sub New(ByVal key As String, ByVal index As Integer, ByVal valueListName As String)
            Me.New(key)
            _valueListName = valueListName
        End Sub

        Friend Sub Attach(ByVal band As UltraGridBand, ByVal pd As PropertyDescriptor, ByVal index As Integer)
            _band = band
            If pd IsNot Nothing Then Descriptor = pd
            _index = index
        End Sub
        Friend ReadOnly Property Band As UltraGridBand
            Get
                Return _band
            End Get
        End Property
        Friend Sub Changed()
            If _band IsNot Nothing AndAlso _band.Layout IsNot Nothing Then _band.Layout.Grid.InvalidateView()
        End Sub

        ''' <summary>Takes over what the designer set on a serialized column of the same key.</summary>
        Friend Sub CopySettings(ByVal s As UltraGridColumn)
            _hidden = s._hidden
            If s.Header.CaptionSet Then Header.Caption = s.Header.Caption
            If s.Header.PositionSet Then Header.VisiblePosition = s.Header.VisiblePosition
            If s._width > 0 Then _width = s._width
            If s._valueList IsNot Nothing Then _valueList = s._valueList
            If s._valueListName IsNot Nothing Then _valueListName = s._valueListName
            Style = s.Style
            ButtonDisplayStyle = s.ButtonDisplayStyle
            ExcludeFromColumnChooser = s.ExcludeFromColumnChooser
            If s.EditorComponent IsNot Nothing Then EditorComponent = s.EditorComponent
            TabIndex = s.TabIndex
            RowLayoutColumnInfo = s.RowLayoutColumnInfo
            Changed()
        End Sub

        Public ReadOnly Property Key As String
            Get
                Return _key
            End Get
        End Property
        Public ReadOnly Property Index As Integer
            Get
                Return _index
            End Get
        End Property
        Public Property Hidden As Boolean
            Get
                Return _hidden
            End Get
            Set(ByVal value As Boolean)
                _hidden = value
                Changed()
            End Set
        End Property
        Public ReadOnly Property Header As ColumnHeader
        Public Property Width As Integer
            Get
                Return If(_width > 0, _width, 100)
            End Get
            Set(ByVal value As Integer)
                _width = value
                Changed()
            End Set
        End Property

        ''' <summary>The column's value list (an UltraDropDown). A name given by the designer resolves to the
        ''' UltraDropDown control of that name on the grid's form the first time it is read after the form holds it.</summary>
        Public Property ValueList As Object
            Get
                If _valueList Is Nothing AndAlso _valueListName IsNot Nothing AndAlso _band IsNot Nothing AndAlso _band.Layout IsNot Nothing Then
                    Dim f As Control = _band.Layout.Grid.FindForm()
                    If f IsNot Nothing Then _valueList = FindDropDown(f, _valueListName)
                End If
                Return _valueList
            End Get
            Set(ByVal value As Object)
                _valueList = value
                _valueListName = Nothing
            End Set
        End Property
        Private Shared Function FindDropDown(ByVal parent As Control, ByVal name As String) As UltraDropDownBase
            For Each c As Control In parent.Controls
                If TypeOf c Is UltraDropDownBase AndAlso String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) Then Return c
                Dim r As UltraDropDownBase = FindDropDown(c, name)
                If r IsNot Nothing Then Return r
            Next
            Return Nothing
        End Function
        ''' <summary>The value list as a drop-down control, or Nothing.</summary>
        Friend ReadOnly Property DropDown As UltraDropDownBase
            Get
                Return TryCast(ValueList, UltraDropDownBase)
            End Get
        End Property

        Public ReadOnly Property DataType As Type
            Get
                Return If(Descriptor Is Nothing, GetType(String), Descriptor.PropertyType)
            End Get
        End Property
        Public ReadOnly Property CellAppearance As New Appearance
        Public Property CellClickAction As CellClickAction
        Public Property Style As ColumnStyle
        Public Property ButtonDisplayStyle As ButtonDisplayStyle
        Public Property SupportDataErrorInfo As DefaultableBoolean
        Public Property ExcludeFromColumnChooser As ExcludeFromColumnChooser
        Public Property ColumnChooserCaption As String
        Public Property FilterOperatorDefaultValue As FilterOperatorDefaultValue
        Public Property FilterOperandStyle As FilterOperandStyle
        Public Property EditorComponent As Object
        Public Property RowLayoutColumnInfo As New RowLayoutColumnInfo
        Public Property TabIndex As Integer
        Public Property AutoCompleteMode As AutoCompleteMode
    End Class
End Namespace
