' When the form loads, fills tbl_thu, passes it with its binding source, adapter and dataset to
' the grid, then applies the grid's setup calls; the button calls getLuu.
Namespace Grid
Public Class Form12

    Private Sub Form12_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Filled first so the grid receives a populated table.
        Me.Tbl_thuTableAdapter.Fill(Me.Test4DataSet.tbl_thu)
        '''Tham so 1 là Bảng có dữ liệu../Tham so 2 la bindingsource../Tham So 3 la TableAdapter
        Tbl_testIUltraGrid.setDoiTuongXuLyDuLieu(Me.Test4DataSet.tbl_thu, Me.Tbl_thuBindingSource, Me.Tbl_thuTableAdapter, Me.Test4DataSet)
        Tbl_testIUltraGrid.setGiaoDienVua()
        Tbl_testIUltraGrid.setTimKiemTrenCotUltraGrid()
        Tbl_testIUltraGrid.setChoPhepMenuStrip()

    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        Tbl_testIUltraGrid.getLuu()
    End Sub
End Class
End Namespace
