' On load, fills tbl_thu and tbl_test, binds the tbl_test grid to its table, binding source and
' adapter, then attaches a tbl_thu drop-down keyed on "ten" before applying both layouts.
Namespace Grid
Public Class Form14

    Private Sub Form14_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Turned off before filling so that rows breaking dataset constraints do not make Fill
        ' throw.
        Test4DataSet.EnforceConstraints = False
        Me.Tbl_thuTableAdapter.Fill(Me.Test4DataSet.tbl_thu)
        Me.Tbl_testTableAdapter.Fill(Me.Test4DataSet.tbl_test)
        Tbl_testIUltraGrid.setDoiTuongXuLyDuLieu(Me.Test4DataSet.tbl_test, Me.Tbl_testBindingSource, Me.Tbl_testTableAdapter, Test4DataSet)
        Dim ht As New Hashtable
        ht.Add("ten", "ten") 'value , name_column trong dataset(ten nao cung duoc)
        Tbl_testIUltraGrid.setThemIUltraDropDown(Tbl_thuIUltraDropDown, Me.Test4DataSet.tbl_thu, ht)
        Tbl_testIUltraGrid.setGiaoDienTuDong()
        Tbl_thuIUltraDropDown.setGiaoDien()
    End Sub

End Class
End Namespace
