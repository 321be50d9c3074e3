' Stand-in for the Infragistics UltraWinGrid layout and override objects (DisplayLayout, Override, bands) of the program, written from the program's calls.
' Display settings are kept; AllowAddNew/AllowUpdate/AllowDelete and the filter settings drive the grid's behaviour.
Namespace Infragistics.Win.UltraWinGrid
    Partial Public Class UltraGridLayout
        Private ReadOnly _grid As UltraGridBase
        Private ReadOnly _bands As BandsCollection
        Private ReadOnly _override As New UltraGridOverride
        Private ReadOnly _serializer As BandsSerializer
        ''' <summary>Bands handed over by the designer, merged by column key into each newly built band-0 column.</summary>
        Friend ReadOnly SerializedBands As New List(Of UltraGridBand)

        Friend Sub New(ByVal grid As UltraGridBase)
            _grid = grid
            _bands = New BandsCollection(New UltraGridBand(Me))
            _serializer = New BandsSerializer(Me)
        End Sub

        ''' <summary>The control that owns this layout.</summary>
        Friend ReadOnly Property Grid As UltraGridBase
            Get
                Return _grid
            End Get
        End Property
        Friend ReadOnly Property Band0 As UltraGridBand
            Get
                Return _bands(0)
            End Get
        End Property

        Public ReadOnly Property Override As UltraGridOverride
            Get
                Return _override
            End Get
        End Property
        Public ReadOnly Property Bands As BandsCollection
            Get
                Return _bands
            End Get
        End Property
        Public ReadOnly Property BandsSerializer As BandsSerializer
            Get
                Return _serializer
            End Get
        End Property
        ''' <summary>
        ''' These are auto-properties, so setting one here triggers no relayout or repaint, unlike
        ''' Infragistics, where changing AutoFitStyle or the view style rearranges the grid at once.
        ''' </summary>
        Public Property AutoFitStyle As AutoFitStyle
        Public Property ViewStyleBand As ViewStyleBand
        Public Property Appearance As New Appearance
        Public Property InterBandSpacing As Integer
        Public Property RowConnectorColor As Color
        Public Property RowConnectorStyle As RowConnectorStyle
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionVisible As DefaultableBoolean
        Public ReadOnly Property GroupByBox As New GroupByBox
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
    End Class

    Public Class GroupByBox
        Public Property Appearance As New Appearance
        Public Property BandLabelAppearance As New Appearance
        Public Property PromptAppearance As New Appearance
        Public Property BorderStyle As UIElementBorderStyle
    End Class

    ''' <summary>The layout's bands; the program's data is flat, so band 0 is the only one.</summary>
    Public Class BandsCollection
        ''' <summary>
        ''' This stub holds exactly one band, so any index other than 0 throws from the list,
        ''' whereas Infragistics adds a band for each child relation of a hierarchical source.
        ''' </summary>
        Private ReadOnly _items As New List(Of UltraGridBand)
        Friend Sub New(ByVal band0 As UltraGridBand)
            _items.Add(band0)
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridBand
            Get
                Return _items(index)
            End Get
        End Property
    End Class

    ''' <summary>Takes the designer's bands; their columns' settings are merged by key into band 0's columns.</summary>
    Public Class BandsSerializer
        Private ReadOnly _layout As UltraGridLayout
        Friend Sub New(ByVal layout As UltraGridLayout)
            _layout = layout
        End Sub
        Public Sub Add(ByVal band As UltraGridBand)
            _layout.SerializedBands.Add(band)
            _layout.Band0.MergeSerialized(band, False)
        End Sub
    End Class

    Partial Public Class UltraGridOverride
        ''' <summary>
        ''' Like most properties of this class, setting this one only stores the value and triggers
        ''' no repaint, unlike Infragistics, where appearance and style changes redraw the grid.
        ''' Only AllowAddNew, AllowRowFiltering and FilterUIType call Changed and so reach the
        ''' owning grid when set; AllowUpdate and AllowDelete do not.
        ''' </summary>
        Public Property RowSelectorNumberStyle As RowSelectorNumberStyle
        Public Property RowAlternateAppearance As New Appearance
        Public Property RowSelectorAppearance As New Appearance
        Public Property SelectedRowAppearance As New Appearance
        Public Property ActiveCellAppearance As New Appearance
        Public Property ActiveRowAppearance As New Appearance
        Public Property HeaderAppearance As New Appearance
        Public Property RowAppearance As New Appearance
        Public Property DataErrorCellAppearance As New Appearance
        Public Property DataErrorRowSelectorAppearance As New Appearance
        Public Property DataErrorRowAppearance As New Appearance
        Public Property CardAreaAppearance As New Appearance
        Public Property CellAppearance As New Appearance
        Public Property GroupByRowAppearance As New Appearance
        Public Property TemplateAddRowAppearance As New Appearance
        Public Property RowSelectorWidth As Integer
        Public Property HeaderClickAction As HeaderClickAction
        Public Property RowSpacingAfter As Integer
        Public Property RowSpacingBefore As Integer
        Public Property RowSizingAutoMaxLines As Integer
        Public Property SupportDataErrorInfo As SupportDataErrorInfo
        Public Property AllowRowSummaries As AllowRowSummaries
        Public Property SummaryFooterCaptionVisible As DefaultableBoolean
        Public Property SummaryDisplayArea As SummaryDisplayAreas
        Public Property RowSelectorHeaderStyle As RowSelectorHeaderStyle
        Public Property RowSelectors As DefaultableBoolean
        Public Property AllowUpdate As DefaultableBoolean
        Public Property AllowDelete As DefaultableBoolean
        ''' <summary>The control whose display follows this override (Nothing for a designer band's override).</summary>
        Friend Owner As UltraGridBase
        Private _allowAddNew As AllowAddNew
        Private _allowRowFiltering As DefaultableBoolean
        Private _filterUIType As FilterUIType
        Public Property AllowAddNew As AllowAddNew
            Get
                Return _allowAddNew
            End Get
            Set(ByVal value As AllowAddNew)
                _allowAddNew = value
                Changed()
            End Set
        End Property
        Public Property AllowRowFiltering As DefaultableBoolean
            Get
                Return _allowRowFiltering
            End Get
            Set(ByVal value As DefaultableBoolean)
                _allowRowFiltering = value
                Changed()
            End Set
        End Property
        Public Property FilterUIType As FilterUIType
            Get
                Return _filterUIType
            End Get
            Set(ByVal value As FilterUIType)
                _filterUIType = value
                Changed()
            End Set
        End Property
        Private Sub Changed()
            If Owner IsNot Nothing Then
                Owner.ApplyFilter(False)
                Owner.InvalidateView()
            End If
        End Sub
        Public Property FilterOperandDropDownItems As FilterOperandDropDownItems
        Public Property FilterEvaluationTrigger As FilterEvaluationTrigger
        Public Property FilterOperatorDefaultValue As FilterOperatorDefaultValue
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CellClickAction As CellClickAction
        Public Property CellPadding As Integer
        Public Property HeaderStyle As HeaderStyle
    End Class

    ''' <summary>The grid's scroll region; ScrollRowIntoView brings a row into the visible part of the grid.</summary>
    Public Class RowScrollRegion
        Private ReadOnly _grid As UltraGridBase
        Friend Sub New(ByVal grid As UltraGridBase)
            _grid = grid
        End Sub
        Public Sub ScrollRowIntoView(ByVal row As UltraGridRow)
            _grid.ScrollIntoView(row)
        End Sub
    End Class
End Namespace
