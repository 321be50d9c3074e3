' Stand-in for the Infragistics UltraWinToolTip namespace of the Grid program: the program only imports it, so it holds one plain component.
Namespace Infragistics.Win.UltraWinToolTip
    Public Class UltraToolTipManager
        Inherits Component
    End Class
End Namespace
