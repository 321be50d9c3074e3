' Copies one grid's display layout into this form's grid through an XML file: Button1 saves the
' passed-in grid's layout and Button2 loads it here, so Button1 must run first.
Namespace Grid
Public Class Form21
    Private adapter As Object
    Private binding As BindingSource
    Private dt As DataTable
    Private utg As IUltraGrid

    Sub New(ByVal udd As IUltraDropDown, ByVal utg As IUltraGrid, ByVal bd As BindingSource, ByVal dt As DataTable, ByVal adapter As Object)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.adapter = adapter
        Me.dt = dt
        Me.binding = bd
        udd.DataSource = bd
        Me.utg = utg
        IUltraGrid1.DataSource = bd
        ' The drop-down shares the grid's binding source and supplies the value list for the first
        ' column of the first band.
        IUltraGrid1.DisplayLayout.Bands(0).Columns(0).ValueList = udd
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Create truncates any earlier file, so each save replaces the last one.
        Dim fs As New System.IO.FileStream("C:\test1.xml", IO.FileMode.Create)
        fs.Seek(0, System.IO.SeekOrigin.Begin)
        utg.DisplayLayout.Save(fs, Infragistics.Win.UltraWinGrid.PropertyCategories.All)
        fs.Close()
       
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Open throws when no saved file exists yet.
        Using fs As New System.IO.FileStream("C:\test1.xml", IO.FileMode.Open)
            fs.Seek(0, System.IO.SeekOrigin.Begin)
            IUltraGrid1.DisplayLayout.Load(fs)
        End Using

    End Sub
End Class
End Namespace
