' Form that loads the typed-dataset tables tbl_thu and tbl_test through their TableAdapters. It
' gives each table to its own IUltraGrid, together with the matching BindingSource, adapter and
' dataset. The buttons pass create, save and delete requests only to Tbl_testIUltraGrid, so those
' actions work only on tbl_test.
Namespace Grid
Public Class Form5
    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both tables are filled before any grid or drop-down setup, so every later call receives
        ' tables that already hold their rows.
        Me.Tbl_thuTableAdapter.Fill(Me.Test4DataSet.tbl_thu)
        Me.Tbl_testTableAdapter.Fill(Me.Test4DataSet.tbl_test)
        Me.Tbl_testIUltraGrid.setDoiTuongXuLyDuLieu(Me.Test4DataSet.tbl_test, Me.Tbl_testBindingSource, Me.Tbl_testTableAdapter, Me.Test4DataSet)
        ' Each key maps a column name to the same name, "ma" to "ma" and "ten" to "ten".
        Dim tbl_thuChuyenDoi As New Hashtable
        tbl_thuChuyenDoi.Add("ma", "ma")
        tbl_thuChuyenDoi.Add("ten", "ten")
        Me.Tbl_testIUltraGrid.setThemIUltraDropDown(Me.Tbl_thuIUltraDropDown, Me.Test4DataSet.tbl_thu, tbl_thuChuyenDoi)
        Me.Tbl_thuIUltraDropDown.setGiaoDien()
        Me.Tbl_testIUltraGrid.setGiaoDienVua()
        Me.Tbl_testIUltraGrid.setMacDinh("ngay", "12/12/2012")
        ' IUltraGrid1 shows tbl_thu, the same table that feeds the drop-down.
        Me.IUltraGrid1.setDoiTuongXuLyDuLieu(Me.Test4DataSet.tbl_thu, Me.Tbl_thuBindingSource, Me.Tbl_thuTableAdapter, Me.Test4DataSet)
        Me.IUltraGrid1.setGiaoDienVua()
        Me.Tbl_testIUltraGrid.setFocusCellUltraGrid("ghichu", Me.IUltraGrid1)
        Me.Tbl_testIUltraGrid.setCapNhatDuLieuTucThoi()

    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        Me.Tbl_testIUltraGrid.getTaoMoi()

    End Sub

    Private Sub btnLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLuu.Click

        Me.Tbl_testIUltraGrid.getLuu()
    End Sub

    Private Sub UltraButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton2.Click
        Tbl_testIUltraGrid.getXoa()
    End Sub

    Private Sub UltraButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton4.Click
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub Tbl_testIUltraGrid_AfterCellActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tbl_testIUltraGrid.AfterCellActivate

    End Sub
End Class
End Namespace
