' On form load, fills the tbl_thu and tbl_test tables of the typed dataset from their table
' adapters, then passes tbl_thu with its binding source, adapter and dataset, plus a drop-down
' over tbl_test, to the grid.
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinPrintPreviewDialog
Imports Infragistics.Win
Imports Grid.test4DataSetTableAdapters

Namespace Grid
Partial Public Class Form24
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Form24_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Tbl_thuTableAdapter.Fill(Me.Test4DataSet.tbl_thu)
        Me.Tbl_testTableAdapter.Fill(Me.Test4DataSet.tbl_test)
        ' Both Fill calls come first, so the grid and drop-down are handed tables that are already
        ' loaded.
        Me.Tbl_thuIUltraGrid.setDoiTuongXuLyDuLieu(Me.Test4DataSet.tbl_thu, Me.Tbl_thuBindingSource, Me.Tbl_thuTableAdapter, Me.Test4DataSet)
        Me.Tbl_thuIUltraGrid.setThemIUltraDropDown(Me.Tbl_thuIUltraDropDown, Me.Test4DataSet.tbl_test)
    End Sub
End Class
End Namespace
