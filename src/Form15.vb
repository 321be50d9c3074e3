' Loads three tables of a typed dataset through their table adapters and hands each grid its
' table, binding source, adapter and dataset before turning on menus, row adding, a combo editor,
' column search and a drop-down. A button then copies rows newly added to tbl_test into new rows
' of the log grid. The grids are configured only after their tables are filled.
Namespace Grid
Public Class Form15
    Private Sub Form15_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' tbl_thu is filled here so it already holds rows when it becomes the drop-down's source
        ' at the end of Load.
        Me.Tbl_thuTableAdapter.Fill(Me.Test4DataSet.tbl_thu)

        Me.Tbl_testTableAdapter.Fill(Me.Test4DataSet.tbl_test)
        Me.Tbl_testIUltraGrid.setDoiTuongXuLyDuLieu(Me.Test4DataSet.tbl_test, Me.Tbl_testBindingSource, Me.Tbl_testTableAdapter, Me.Test4DataSet)
        Me.Tbl_test_logTableAdapter.Fill(Me.Test4DataSet.tbl_test_log)
        Me.Tbl_test_logIUltraGrid1.setDoiTuongXuLyDuLieu(Me.Test4DataSet.tbl_test_log, Me.Tbl_test_logBindingSource1, Me.Tbl_test_logTableAdapter, Me.Test4DataSet)
        Me.Tbl_testIUltraGrid.setChoPhepMenuStrip()
        Me.Tbl_test_logIUltraGrid1.setChoPhepMenuStrip()
        Me.Tbl_test_logIUltraGrid1.setChoPhepThemDong()
        Me.Tbl_test_logIUltraComBoEditor.setThemUltraGrid(Me.Tbl_test_logIUltraGrid1)
        Me.Tbl_testIUltraGrid.setGiaoDienVua()
        Me.Tbl_test_logIUltraGrid1.setUltraComboEditor(Me.Tbl_test_logIUltraComBoEditor)
        Me.Tbl_testIUltraGrid.setTimKiemTrenCotUltraGrid()
        Me.Tbl_testIUltraGrid.setThemIUltraDropDown(Me.Tbl_thuIUltraDropDown, Me.Test4DataSet.tbl_thu)

    End Sub

    Private Function GetNewRecords() As test4DataSet.tbl_testDataTable
        ' GetChanges returns a new table holding only rows added since the last AcceptChanges, or
        ' Nothing when there are none.
        Return Me.Test4DataSet.tbl_test.GetChanges(DataRowState.Added)
    End Function
    Private Function GetEditRecords() As test4DataSet.tbl_testDataTable
        Return Me.Test4DataSet.tbl_test.GetChanges(DataRowState.Modified)
    End Function
    Private Function GetDeleteRecords() As test4DataSet.tbl_testDataTable
        Return Me.Test4DataSet.tbl_test.GetChanges(DataRowState.Deleted)
    End Function
    Private Sub UltraButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton3.Click

        Dim datatable As DataTable = Me.GetNewRecords
        ' Nothing here means no rows were added, so the loop is skipped.
        If datatable Is Nothing Then Return
        For index As Integer = 0 To datatable.Rows.Count - 1
            ' Each cell write below goes to whichever row getTaoMoi leaves active.
            Me.Tbl_test_logIUltraGrid1.getTaoMoi()
            ' ToString turns a DBNull into an empty string.
            Me.Tbl_test_logIUltraGrid1.ActiveRow.Cells("ma").Value = datatable.Rows(index)("ma").ToString
            Me.Tbl_test_logIUltraGrid1.ActiveRow.Cells("ten").Value = datatable.Rows(index)("ten").ToString
            Me.Tbl_test_logIUltraGrid1.ActiveRow.Cells("ngay").Value = datatable.Rows(index)("ngay").ToString
            Me.Tbl_test_logIUltraGrid1.ActiveRow.Cells("ghichu").Value = datatable.Rows(index)("ghichu").ToString
            Me.Tbl_testIUltraGrid.setTimKiemTrenCotUltraGrid()
        Next
    End Sub

    Private Sub UltraButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton4.Click

    End Sub
End Class
End Namespace
