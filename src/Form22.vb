' Fills tbl_thu and tbl_test into one dataset when the form loads, then gives the grid the tbl_thu
' table, its binding source, adapter and dataset, and adds a drop-down over that table.
Namespace Grid
Public Class Form22

    Private Sub Form22_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Tbl_thuTableAdapter.Fill(Me.Test4DataSet1.tbl_thu)

        Me.Tbl_testTableAdapter1.Fill(Me.Test4DataSet1.tbl_test)


    End Sub

    Private Sub Form22_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Me.Tbl_thuTableAdapter.Fill(Me.Test4DataSet1.tbl_thu)

        Me.Tbl_testTableAdapter1.Fill(Me.Test4DataSet1.tbl_test)

        ' Runs after the fills, so the grid receives a table that already holds rows.
        Tbl_thuIUltraGrid.setDoiTuongXuLyDuLieu(Me.Test4DataSet1.tbl_thu, Tbl_thuBindingSource, Tbl_thuTableAdapter, Test4DataSet1)

        Tbl_thuIUltraGrid.setChoPhepMenuStrip()
        Tbl_thuIUltraGrid.setThemIUltraDropDown(Tbl_thuIUltraDropDown, Me.Test4DataSet1.tbl_thu)

    End Sub
End Class
End Namespace
