' Fills two tables of a typed dataset when the form loads, binds a grid and a drop-down to the
' tbl_thu table, and opens Form21 with these same controls and data objects.
Namespace Grid
Public Class Form20

    Public udd As IUltraDropDown
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        IUltraDropDown1.DataSource = Tbl_thuBindingSource
        IUltraGrid1.DataSource = Tbl_testBindingSource

    End Sub

    Private Sub Form20_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Tbl_testTableAdapter.Fill(Me.Test4DataSet.tbl_test)
        Me.Tbl_thuTableAdapter.Fill(Me.Test4DataSet.tbl_thu)
        ' Replaces the constructor's tbl_test binding, so after loading the grid shows tbl_thu.
        IUltraGrid1.DataSource = Tbl_thuBindingSource
        IUltraDropDown1.DataSource = Tbl_thuBindingSource
        IUltraGrid1.setGiaoDienVua()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Hands over the live controls, binding source, table and adapter.
        Dim f = New Form21(IUltraDropDown1, IUltraGrid1, Tbl_thuBindingSource, Me.Test4DataSet.tbl_thu, Me.Tbl_thuTableAdapter)
        f.Show()


    End Sub
End Class
End Namespace
