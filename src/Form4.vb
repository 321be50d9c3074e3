' Fills tbl_test when the form loads and passes the grid its data objects; the save button commits
' pending edits and writes them back.
Namespace Grid
Public Class Form4
    Private Sub Tbl_testBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tbl_testBindingNavigatorSaveItem.Click
        ' Committing open edits first keeps UpdateAll from skipping the row being edited.
        Me.Validate()
        Me.Tbl_testBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.Test4DataSet)

    End Sub

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Filling before the grid calls hands the grid a populated table.
        Me.Tbl_testTableAdapter.Fill(Me.Test4DataSet.tbl_test)
        Me.Tbl_testIUltraGrid.setDoiTuongXuLyDuLieu(Me.Test4DataSet.tbl_test, Me.Tbl_testBindingSource, Me.Tbl_testTableAdapter, Me.Test4DataSet)
        Me.Tbl_testIUltraGrid.setGiaoDienTuDong()

        Me.Tbl_testIUltraGrid.setCotBatLoi("ghichu")
        Me.Tbl_testIUltraGrid.setChoPhepThemDong()
    End Sub
End Class
End Namespace
