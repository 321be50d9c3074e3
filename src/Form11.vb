' Fills tbl_test when the form loads, passes it to the grid, and saves edits back to the database
' from the navigator's save button.
Namespace Grid
Public Class Form11

    Private Sub Tbl_testBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tbl_testBindingNavigatorSaveItem.Click
        Me.Validate()
        ' Commits the current row's pending edit into the table so that UpdateAll sees it.
        Me.Tbl_testBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.Test4DataSet)

    End Sub

    Private Sub Form11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Tbl_testTableAdapter.Fill(Me.Test4DataSet.tbl_test)
        ' Runs after Fill, so the table passed in already holds the loaded rows.
        Tbl_testIUltraGrid.setDoiTuongXuLyDuLieu(Test4DataSet.tbl_test, Tbl_testBindingSource, Tbl_testTableAdapter, Test4DataSet)
        Tbl_testIUltraGrid.setChoPhepMenuStrip()
    End Sub
End Class
End Namespace
