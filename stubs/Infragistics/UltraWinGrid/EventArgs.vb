' Stand-in for the Infragistics UltraWinGrid event arguments, delegates and small helper types the program uses, written from the program's calls.
Namespace Infragistics.Win.UltraWinGrid
    Public Class CellEventArgs
        Inherits EventArgs
        Public ReadOnly Property Cell As UltraGridCell
        Public Sub New(ByVal cell As UltraGridCell)
            Me.Cell = cell
        End Sub
    End Class
    Public Class RowEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As UltraGridRow
        Public Sub New(ByVal row As UltraGridRow)
            Me.Row = row
        End Sub
    End Class
    ''' <summary>
    ''' This stub carries only the row, whereas Infragistics' InitializeRowEventArgs also tells
    ''' whether the row is being reinitialized.
    ''' </summary>
    Public Class InitializeRowEventArgs
        Inherits RowEventArgs
        Public Sub New(ByVal row As UltraGridRow)
            MyBase.New(row)
        End Sub
    End Class
    Public Class CancelableCellEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property Cell As UltraGridCell
        Public Sub New(ByVal cell As UltraGridCell)
            Me.Cell = cell
        End Sub
    End Class
    ''' <summary>
    ''' This stub carries only Cancel, whereas Infragistics adds flags such as ForceExit, which
    ''' tells whether the exit is being forced.
    ''' </summary>
    Public Class BeforeExitEditModeEventArgs
        Inherits CancelEventArgs
    End Class
    Public Class ClickCellEventArgs
        Inherits CellEventArgs
        Public Sub New(ByVal cell As UltraGridCell)
            MyBase.New(cell)
        End Sub
    End Class
    ''' <summary>
    ''' This stub carries no data, unlike Infragistics, whose InitializeLayoutEventArgs exposes the
    ''' Layout being initialized.
    ''' </summary>
    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub CellEventHandler(ByVal sender As Object, ByVal e As CellEventArgs)
    Public Delegate Sub RowEventHandler(ByVal sender As Object, ByVal e As RowEventArgs)
    Public Delegate Sub InitializeRowEventHandler(ByVal sender As Object, ByVal e As InitializeRowEventArgs)
    Public Delegate Sub CancelableCellEventHandler(ByVal sender As Object, ByVal e As CancelableCellEventArgs)
    Public Delegate Sub BeforeExitEditModeEventHandler(ByVal sender As Object, ByVal e As BeforeExitEditModeEventArgs)

    ''' <summary>The grid's process-wide customizable strings.</summary>
    Public Class Resources
        Private Shared ReadOnly _customizer As New Infragistics.Shared.ResourceCustomizer
        Public Shared ReadOnly Property Customizer As Infragistics.Shared.ResourceCustomizer
            Get
                Return _customizer
            End Get
        End Property
    End Class

    ''' <summary>The grid's key-to-action table; a mapping added later takes precedence, and adding while enumerating is allowed.</summary>
    Public Class GridKeyActionMappingsCollection
        Implements IEnumerable
        Friend ReadOnly Items As New List(Of GridKeyActionMapping)
        Public Sub Add(ByVal mapping As GridKeyActionMapping)
            Items.Add(mapping)
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class GridKeyActionMapping
        Public ReadOnly Property KeyCode As Keys
        Public ReadOnly Property ActionCode As UltraGridAction
        Public ReadOnly Property StateDisallowed As UltraGridState
        Public ReadOnly Property StateRequired As UltraGridState
        Public ReadOnly Property SpecialKeysDisallowed As SpecialKeys
        Public ReadOnly Property SpecialKeysRequired As SpecialKeys
        Public Sub New(ByVal keyCode As Keys, ByVal actionCode As UltraGridAction, ByVal stateDisallowed As UltraGridState, ByVal stateRequired As UltraGridState, ByVal specialKeysDisallowed As SpecialKeys, ByVal specialKeysRequired As SpecialKeys)
            Me.KeyCode = keyCode
            Me.ActionCode = actionCode
            Me.StateDisallowed = stateDisallowed
            Me.StateRequired = stateRequired
            Me.SpecialKeysDisallowed = specialKeysDisallowed
            Me.SpecialKeysRequired = specialKeysRequired
        End Sub
    End Class
End Namespace
