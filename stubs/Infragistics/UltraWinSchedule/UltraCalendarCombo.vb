' Stand-in for the Infragistics UltraCalendarCombo of the Grid program, written from the program's calls:
' a DateTimePicker whose Value is Nothing after a value that is not a date ("") is assigned.
Namespace Infragistics.Win.UltraWinSchedule
    ''' <summary>
    ''' hasDate drops when a non-date is assigned to Value and returns on a date assignment or any
    ''' ValueChanged.
    ''' </summary>
    Public Class UltraCalendarCombo
        Inherits DateTimePicker

        Private hasDate As Boolean = True
        Private ReadOnly mappings As New CalendarCombo.KeyActionMappingsCollection

        Public Property UseFlatMode As DefaultableBoolean
        Public ReadOnly Property KeyActionMappings As CalendarCombo.KeyActionMappingsCollection
            Get
                Return mappings
            End Get
        End Property
        Public Shadows Property Value As Object
            Get
                If hasDate Then Return MyBase.Value
                Return Nothing
            End Get
            Set(ByVal value As Object)
                hasDate = IsDate(value)
                If hasDate Then MyBase.Value = CDate(value)
            End Set
        End Property
        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            hasDate = True
            MyBase.OnValueChanged(e)
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinSchedule.CalendarCombo
    Public Enum CalendarComboAction
        DropdownCalendar
        ClosePopup
    End Enum

    Public Enum CalendarComboState
        None = 0
        PopupOpen = 1
    End Enum

    Public Class KeyActionMapping
        Public ReadOnly Property ActionCode As CalendarComboAction
        ''' <summary>
        ''' Only the action code is kept; the key, states and special keys are ignored.
        ''' </summary>
        Public Sub New(ByVal keyCode As Keys, ByVal actionCode As CalendarComboAction, ByVal stateDisallowed As CalendarComboState, ByVal stateRequired As CalendarComboState, ByVal specialKeysDisallowed As SpecialKeys, ByVal specialKeysRequired As SpecialKeys)
            Me.ActionCode = actionCode
        End Sub
    End Class

    ' Enumerates a copy, so the program can Remove inside its For Each.
    Public Class KeyActionMappingsCollection
        Implements IEnumerable

        Private ReadOnly items As New List(Of KeyActionMapping)
        Public Sub Add(ByVal mapping As KeyActionMapping)
            items.Add(mapping)
        End Sub
        Public Sub Remove(ByVal mapping As KeyActionMapping)
            items.Remove(mapping)
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.ToArray().GetEnumerator()
        End Function
    End Class
End Namespace
