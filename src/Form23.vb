' Runs when the form loads: it fills the supplied table through the untyped adapter object, binds
' the grid and the dropdown to the same binding source, then passes the table, binding source,
' adapter and dataset on to the grid.
Namespace Grid
Public Class Form23
    Sub New(ByVal dt As DataTable, ByVal ad As Object, ByVal bd As BindingSource, ByVal ds As DataSet, ByVal udd As IUltraDropDown)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.bd = bd
        Me.ad = ad
        Me.dt = dt
        Me.ds = ds
        Me.udd = udd
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private bd As BindingSource
    Private ad As Object
    Private dt As DataTable
    Private ds As DataSet
    Private udd As IUltraDropDown
    Private Sub Form23_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Because ad is declared as Object, fill is resolved by late binding at run time, and the
        ' table is filled before any binding is set.
        ad.fill(dt)

        Me.IUltraGrid1.DataSource = bd
        udd.DataSource = bd
        ' The first column draws its value list from udd, and udd is bound to the same binding
        ' source as the grid.
        Me.IUltraGrid1.DisplayLayout.Bands(0).Columns(0).ValueList = udd
        Me.IUltraGrid1.DisplayLayout.Bands(0).Columns(0).Header.Caption = "mã"
        Me.IUltraGrid1.DisplayLayout.Bands(0).Columns(1).Header.Caption = "tên"
        Me.IUltraGrid1.setDoiTuongXuLyDuLieu(dt, bd, ad, ds)
        Me.IUltraGrid1.setChoPhepMenuStrip()
        Me.IUltraGrid1.setThemIUltraDropDown(udd, dt)

    End Sub
End Class
End Namespace
