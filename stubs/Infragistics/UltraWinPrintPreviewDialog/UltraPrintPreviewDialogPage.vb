' Stand-in for the Infragistics UltraWinPrintPreviewDialog namespace of the Grid program: the program only imports it, so it holds one plain component.
Namespace Infragistics.Win.UltraWinPrintPreviewDialog
    Public Class UltraPrintPreviewDialogPage
        Inherits Component
    End Class
End Namespace
