' Windows form that loads two tables of a typed dataset and shows each in its own grid control,
' with tbl_thu also attached as a drop-down to the tbl_test grid. On load, each grid receives its
' table, binding source, adapter and dataset. The buttons pass new, save, delete and refresh
' actions to the tbl_test grid.
Namespace Grid
Public Class Form8

    Private Sub Tbl_testBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tbl_testBindingNavigatorSaveItem.Click
        ' Validate and EndEdit commit the cell being edited into its row first, so UpdateAll also
        ' writes that pending change.
        Me.Validate()
        Me.Tbl_testBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.Test4DataSet)

    End Sub

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both tables are filled before any grid setup, so tbl_thu already has rows when the
        ' drop-down is built from it below.
        Me.Tbl_thuTableAdapter.Fill(Me.Test4DataSet.tbl_thu)
        Me.Tbl_testTableAdapter.Fill(Me.Test4DataSet.tbl_test)

        Tbl_testIUltraGrid.setDoiTuongXuLyDuLieu(Test4DataSet.tbl_test, Tbl_testBindingSource, Tbl_testTableAdapter, Test4DataSet)
        Tbl_testIUltraGrid.setChoPhepMenuStrip()
        Tbl_testIUltraGrid.setChoPhepLuuXongKhongThemDong()
        Tbl_testIUltraGrid.setGiaoDienTuyBien()
        ' Each key maps to a value with the same name; Hashtable.Add throws if a key is added
        ' twice.
        Dim gt As New Hashtable
        gt.Add("ten", "ten")
        gt.Add("ghichu", "ghichu")

        Tbl_testIUltraGrid.setThemIUltraDropDown(Tbl_thuIUltraDropDown, Test4DataSet.tbl_thu, gt)
        Tbl_thuIUltraDropDown.setGiaoDien()


        Tbl_thuIUltraGrid.setDoiTuongXuLyDuLieu(Test4DataSet.tbl_thu, Tbl_thuBindingSource, Tbl_thuTableAdapter, Test4DataSet)
        Tbl_thuIUltraGrid.setChoPhepMenuStrip()
        Tbl_thuIUltraGrid.setGiaoDienVua()
        Tbl_thuIUltraGrid.setUltraComboEditor(UltraComboEditor1)
        Tbl_thuIUltraGrid.setChoPhepThemDong()

    End Sub

    ''' <summary>
    ''' These handlers act only on the tbl_test grid, never on tbl_thu.
    ''' </summary>
    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        Tbl_testIUltraGrid.getTaoMoi()
    End Sub

    Private Sub UltraButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton3.Click
        Tbl_testIUltraGrid.getLuu()
    End Sub

    Private Sub UltraButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton2.Click
        Tbl_testIUltraGrid.getXoa()
    End Sub

    Private Sub UltraButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton5.Click
        Tbl_testIUltraGrid.getRefresh()
    End Sub

    Private Sub UltraButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton4.Click
        Me.Dispose()
        Me.Close()
    End Sub
End Class
End Namespace
