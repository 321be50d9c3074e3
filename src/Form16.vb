' Declares a Grid form that inherits Form15 unchanged; its Load handler runs but does nothing
' extra.
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinPrintPreviewDialog
Namespace Grid
Public Class Form16
    Inherits Form15

    Private Sub Form16_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
End Namespace
