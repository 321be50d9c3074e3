Imports System.Windows.Forms
Namespace Grid
Public Class PrintPreviewUltraGrid
    ''' <summary>
    ''' Kept from setUltraGrid until the Load handler passes it to the print document; stays Nothing
    ''' if never set.
    ''' </summary>
    Private grid As IUltraGrid

    Private Sub PrintPreviewUltraGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Assigned before ShowDialog so the preview shows the supplied grid.
        UltraGridPrintDocument1.Grid = grid
        UltraPrintPreviewDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Call before the form loads.
    ''' </summary>
    Public Sub setUltraGrid(ByVal grid As IUltraGrid)
        Me.grid = grid
    End Sub
End Class
End Namespace
