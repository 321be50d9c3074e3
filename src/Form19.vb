Namespace Grid
Public Class Form19
    Private Sub Tbl_thuBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Validate commits the value still in the focused control and EndEdit pushes the current
        ' row into the dataset, because UpdateAll writes only rows already in the dataset.
        Me.Validate()
        Me.Tbl_thuBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.Test4DataSet)

    End Sub

    Private Sub Form19_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MessageBox.Show(Me.TableAdapterManager.TableAdapterInstanceCount.ToString)
        ' Both tables are filled before any grid setup, since the calls below receive these
        ' tables.
        Me.Tbl_testTableAdapter.Fill(Me.Test4DataSet.tbl_test)
        Me.Tbl_thuTableAdapter.Fill(Me.Test4DataSet.tbl_thu)
        Tbl_thuIUltraGrid.setDoiTuongXuLyDuLieu(Test4DataSet.tbl_thu, Tbl_thuBindingSource, Tbl_thuTableAdapter, Test4DataSet)
        Tbl_thuIUltraGrid.setThemIUltraDropDown(Tbl_testIUltraDropDown, Test4DataSet.tbl_test)
        ' IUltraGrid1 gets the same table, binding source, adapter and dataset as
        ' Tbl_thuIUltraGrid, so both grids work on one set of rows.
        IUltraGrid1.setDoiTuongXuLyDuLieu(Test4DataSet.tbl_thu, Tbl_thuBindingSource, Tbl_thuTableAdapter, Test4DataSet)

        Tbl_testIUltraDropDown.setGiaoDien_An_ColumnHeader()
        Tbl_thuIUltraGrid.setChoPhepMenuStrip()
        Tbl_thuIUltraGrid.setFocusCellUltraGridNotNew("id", IUltraGrid1)
        IUltraGrid1.setMacDinh("ma", "ltp")
        IUltraGrid1.setMacDinh("ten", "ltp")
        IUltraGrid1.setThemIUltraDropDown(Tbl_testIUltraDropDown, Test4DataSet.tbl_test)
        IUltraGrid1.setChoPhepMenuStrip()
        Tbl_thuIUltraGrid.setChoPhepMenuStrip()


    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        ' Unlike the load-time call, no column name is passed here.
        Tbl_thuIUltraGrid.setFocusCellUltraGrid(IUltraGrid1)
    End Sub

    
End Class
End Namespace
