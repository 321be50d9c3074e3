' Stand-in for the Infragistics UltraTextEditor of the Grid program, written from the program's calls: a plain TextBox.
Namespace Infragistics.Win.UltraWinEditors
    Public Class UltraTextEditor
        Inherits TextBox

        Public Property UseFlatMode As DefaultableBoolean
    End Class
End Namespace
