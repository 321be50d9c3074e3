' Stand-in for Infragistics.Win.UltraWinGrid.UltraGrid of the program, written from the program's calls.
Namespace Infragistics.Win.UltraWinGrid
    Partial Public Class UltraGrid
        Inherits UltraGridBase

        Public Event InitializeRow As InitializeRowEventHandler
        Public Event AfterRowInsert As RowEventHandler
        Public Event BeforeCellDeactivate As CancelEventHandler
        Public Event AfterCellActivate As EventHandler
        Public Event BeforeEnterEditMode As CancelEventHandler
        Public Event BeforeExitEditMode As BeforeExitEditModeEventHandler
        Public Event AfterExitEditMode As EventHandler
        Public Event CellChange As CellEventHandler
        Public Event AfterCellListCloseUp As CellEventHandler

        Private ReadOnly _selected As Selected
        Private ReadOnly _scrollRegion As RowScrollRegion

        Public Sub New()
            MyBase.New()
            _selected = New Selected(Me)
            _scrollRegion = New RowScrollRegion(Me)
        End Sub

        Friend Overrides Sub Fire(ByVal kind As GridEvent, ByVal e As EventArgs)
            Select Case kind
                Case GridEvent.InitializeRow : RaiseEvent InitializeRow(Me, CType(e, InitializeRowEventArgs))
                Case GridEvent.AfterRowInsert : RaiseEvent AfterRowInsert(Me, CType(e, RowEventArgs))
                Case GridEvent.BeforeCellDeactivate : RaiseEvent BeforeCellDeactivate(Me, CType(e, CancelEventArgs))
                Case GridEvent.AfterCellActivate : RaiseEvent AfterCellActivate(Me, e)
                Case GridEvent.BeforeEnterEditMode : RaiseEvent BeforeEnterEditMode(Me, CType(e, CancelEventArgs))
                Case GridEvent.BeforeExitEditMode : RaiseEvent BeforeExitEditMode(Me, CType(e, BeforeExitEditModeEventArgs))
                Case GridEvent.AfterExitEditMode : RaiseEvent AfterExitEditMode(Me, e)
                Case GridEvent.CellChange : RaiseEvent CellChange(Me, CType(e, CellEventArgs))
                Case GridEvent.AfterCellListCloseUp : RaiseEvent AfterCellListCloseUp(Me, CType(e, CellEventArgs))
            End Select
        End Sub

        ''' <summary>Setting it leaves edit mode, raises BeforeCellDeactivate (Cancel keeps the old cell), activates the cell's row and raises AfterCellActivate.</summary>
        Public Property ActiveCell As UltraGridCell
            Get
                Return ActiveCellF
            End Get
            Set(ByVal value As UltraGridCell)
                ActivateCell(value)
            End Set
        End Property

        Public Function PerformAction(ByVal action As UltraGridAction) As Boolean
            Return DoAction(action)
        End Function
        ''' <summary>
        ''' shift and control are ignored in this stub, unlike UltraGrid, which takes them as the
        ''' Shift and Ctrl key states for the action.
        ''' </summary>
        Public Function PerformAction(ByVal action As UltraGridAction, ByVal shift As Boolean, ByVal control As Boolean) As Boolean
            Return DoAction(action)
        End Function

        ''' <summary>Commits the edited cell and ends every pending row edit, so the changes reach the bound table.</summary>
        Public Sub UpdateData()
            UpdateDataCore()
        End Sub

        Public Property UpdateMode As UpdateMode
            Get
                Return UpdateModeF
            End Get
            Set(ByVal value As UpdateMode)
                UpdateModeF = value
            End Set
        End Property

        Public ReadOnly Property Selected As Selected
            Get
                Return _selected
            End Get
        End Property
        Public ReadOnly Property ActiveRowScrollRegion As RowScrollRegion
            Get
                Return _scrollRegion
            End Get
        End Property
        ''' <summary>The key-to-action table the grid's keyboard handling uses.</summary>
        Public ReadOnly Property KeyActionMappings As GridKeyActionMappingsCollection
            Get
                Return KeyMappings
            End Get
        End Property
        ''' <summary>
        ''' The child argument is ignored: every value gives the first row, or Nothing on an empty
        ''' grid, whereas UltraGrid gives the last row for ChildRow.Last.
        ''' </summary>
        Public Function GetRow(ByVal child As ChildRow) As UltraGridRow
            Return If(Rows.Count > 0, Rows(0), Nothing)
        End Function
        Public Property UseFlatMode As DefaultableBoolean
    End Class
End Namespace
