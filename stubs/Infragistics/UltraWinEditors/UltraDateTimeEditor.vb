' Stand-in for the Infragistics UltraDateTimeEditor of the Grid program, written from the program's calls: a DateTimePicker whose Value takes a Date.
Namespace Infragistics.Win.UltraWinEditors
    Public Class UltraDateTimeEditor
        Inherits DateTimePicker

        Public Shadows Property Value As Object
            Get
                Return MyBase.Value
            End Get
            Set(ByVal value As Object)
                MyBase.Value = CDate(value)
            End Set
        End Property
    End Class
End Namespace
