' Stand-in for the Infragistics UltraButton of the Grid program, written from the program's calls: a plain Button.
Namespace Infragistics.Win.Misc
    Public Class UltraButton
        Inherits Button
    End Class
End Namespace
