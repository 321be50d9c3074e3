' Loads two tables of one dataset, gives each table with its binding source and adapter to a grid
' control, and saves both tables' pending edits in one step.
Namespace Grid
Public Class Form25

    Private Sub DmkhachhangBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DmkhachhangBindingNavigatorSaveItem.Click
        Me.Validate()
        ' Both binding sources commit their open edits before UpdateAll, or a row still being
        ' edited would not reach the dataset and would not be saved.
        Me.Tbl_testBindingSource.EndEdit()
        Me.Tbl_thuBindingSource.EndEdit()
        Me.TableAdapterManager1.UpdateAll(Me.Test4DataSet)

    End Sub

    Private Sub Form25_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Tbl_testTableAdapter.Fill(Me.Test4DataSet.tbl_test)
        Me.Tbl_thuTableAdapter.Fill(Me.Test4DataSet.tbl_thu)
        ' The tables are filled first, so the grids are given data that is already loaded.
        Me.Tbl_testIUltraGrid.setDoiTuongXuLyDuLieu(Me.Test4DataSet.tbl_test, Me.Tbl_testBindingSource, Me.Tbl_testTableAdapter, Me.Test4DataSet)
        Me.DmkhachhangIUltraGrid.setDoiTuongXuLyDuLieu(Me.Test4DataSet.tbl_thu, Me.Tbl_thuBindingSource, Me.Tbl_thuTableAdapter, Me.Test4DataSet)
        Me.Tbl_testIUltraGrid.setFocusCellUltraGrid("ghichu", Me.DmkhachhangIUltraGrid)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Tbl_testIUltraGrid.getTaoMoi()

    End Sub
End Class
End Namespace
