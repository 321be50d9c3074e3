' Stand-in for the Infragistics UltraNumericEditor of the Grid program, written from the program's calls: a plain TextBox.
Namespace Infragistics.Win.UltraWinEditors
    Public Class UltraNumericEditor
        Inherits TextBox

        Public Property UseFlatMode As DefaultableBoolean
    End Class

    Public Enum NumericType
        [Integer]
        [Double]
        [Decimal]
    End Enum
End Namespace
