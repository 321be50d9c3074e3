' Declares a Grid form derived from Form15 with empty button-click and grid-layout handlers;
' neither has a Handles clause, so neither runs unless attached with AddHandler.
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Namespace Grid
Public Class Form18
    Inherits Grid.Form15

    Private Sub UltraButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Tbl_testIUltraGrid_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)

    End Sub

End Class
End Namespace
