' Fills two tables of a shared dataset on load, hands one table with its binding source and
' adapter to the grid, and writes all edits back on save.
Namespace Grid
Public Class Form6

    Private Sub Tbl_thuBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tbl_thuBindingNavigatorSaveItem.Click
        Me.Validate()
        ' Commits the row still being edited so UpdateAll below saves it too.
        Me.Tbl_thuBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.Test4DataSet)

    End Sub

    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Tbl_testTableAdapter.Fill(Me.Test4DataSet.tbl_test)
        Me.Tbl_thuTableAdapter.Fill(Me.Test4DataSet.tbl_thu)

        'add lệnh 2010-08-11
        Me.Tbl_thuIUltraGrid.setDoiTuongXuLyDuLieu(Me.Test4DataSet.tbl_thu, Me.Tbl_thuBindingSource, _
            Me.Tbl_thuTableAdapter, Me.Test4DataSet)


    End Sub
End Class
End Namespace
