' Loads tbl_thu and tbl_test into one shared dataset, then configures two grids over the same
' tbl_test table, binding source and adapter, each using tbl_thu through one shared drop-down. The
' save button writes every pending change back through the table adapter manager.
Namespace Grid
Public Class Form7

    Private Sub Tbl_testBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tbl_testBindingNavigatorSaveItem.Click
        ' Validate and EndEdit push any in-progress cell edit into its row first, so UpdateAll
        ' sees it.
        Me.Validate()
        Me.Tbl_testBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.Test4DataSet)

    End Sub


    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both tables are filled before any control is wired to them.
        Me.Tbl_thuTableAdapter.Fill(Me.Test4DataSet.tbl_thu)
        Me.Tbl_testTableAdapter.Fill(Me.Test4DataSet.tbl_test)
        Me.Tbl_testIUltraGrid.setDoiTuongXuLyDuLieu(Me.Test4DataSet.tbl_test, Me.Tbl_testBindingSource, Me.Tbl_testTableAdapter, Me.Test4DataSet)
        Me.Tbl_testIUltraGrid.setGiaoDienVua()

        ' Both grids receive this same Hashtable instance, with keys "ma" and "ten" each mapped to
        ' themselves.
        Dim ht As New Hashtable
        ht.Add("ma", "ma")
        ht.Add("ten", "ten")

        Me.Tbl_thuIUltraDropDown.setGiaoDien()
        Me.Tbl_testIUltraGrid.setThemIUltraDropDown(Me.Tbl_thuIUltraDropDown, Me.Test4DataSet.tbl_thu, ht)

        Me.Tbl_testIUltraGrid.setChoPhepThemDong()
        Me.Tbl_testIUltraGrid.setCapNhatDuLieuTucThoi()

        Me.Tbl_thuIUltraCombo.setGiaoDien()
        Me.Tbl_thuIUltraCombo.setDataTable(Me.Test4DataSet.tbl_thu)


        ' This grid shares the first grid's binding source and adapter.
        Me.Tbl_testIUltraGrid1.setDoiTuongXuLyDuLieu(Me.Test4DataSet.tbl_test, Me.Tbl_testBindingSource, Me.Tbl_testTableAdapter, Me.Test4DataSet)
        Me.Tbl_testIUltraGrid1.setGiaoDienVua()
        Me.Tbl_testIUltraGrid1.setChoPhepLuuXongKhongThemDong()
        Me.Tbl_testIUltraGrid1.setChoPhepMenuStrip()
        Me.Tbl_testIUltraGrid1.setThemIUltraDropDown(Me.Tbl_thuIUltraDropDown, Me.Test4DataSet.tbl_thu, ht)
        Me.Tbl_testIUltraGrid1.setUltraComboEditor(Me.UltraComboEditor1)


    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


    End Sub
End Class
End Namespace
