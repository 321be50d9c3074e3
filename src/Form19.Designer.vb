Namespace Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form19
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_thu", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu", -1, "Tbl_testIUltraDropDown")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_test", -1)
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ngay")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("nguoidung")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("thaotac")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("thoigian")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("chinhanh")
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_thu", -1)
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten", -1, "Tbl_testIUltraDropDown")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu", -1, "Tbl_testIUltraDropDown")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Me.Tbl_testBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Test4DataSet = New Grid.test4DataSet
        Me.Tbl_thuBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tbl_thuTableAdapter = New Grid.test4DataSetTableAdapters.tbl_thuTableAdapter
        Me.TableAdapterManager = New Grid.test4DataSetTableAdapters.TableAdapterManager
        Me.Tbl_testTableAdapter = New Grid.test4DataSetTableAdapters.tbl_testTableAdapter
        Me.Tbl_thuIUltraGrid = New Grid.IUltraGrid
        Me.Tbl_testIUltraDropDown = New Grid.IUltraDropDown
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.IUltraGrid1 = New Grid.IUltraGrid
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        CType(Me.Tbl_testBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Test4DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuIUltraGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testIUltraDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IUltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tbl_testBindingSource
        '
        Me.Tbl_testBindingSource.DataMember = "tbl_test"
        Me.Tbl_testBindingSource.DataSource = Me.Test4DataSet
        '
        'Test4DataSet
        '
        Me.Test4DataSet.DataSetName = "test4DataSet"
        Me.Test4DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Tbl_thuBindingSource
        '
        Me.Tbl_thuBindingSource.DataMember = "tbl_thu"
        Me.Tbl_thuBindingSource.DataSource = Me.Test4DataSet
        '
        'Tbl_thuTableAdapter
        '
        Me.Tbl_thuTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.tbl_testTableAdapter = Me.Tbl_testTableAdapter
        Me.TableAdapterManager.tbl_thuTableAdapter = Me.Tbl_thuTableAdapter
        Me.TableAdapterManager.UpdateOrder = Grid.test4DataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'Tbl_testTableAdapter
        '
        Me.Tbl_testTableAdapter.ClearBeforeFill = True
        '
        'Tbl_thuIUltraGrid
        '
        Me.Tbl_thuIUltraGrid.DataSource = Me.Tbl_thuBindingSource
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4})
        Me.Tbl_thuIUltraGrid.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Tbl_thuIUltraGrid.Location = New System.Drawing.Point(12, 29)
        Me.Tbl_thuIUltraGrid.Name = "Tbl_thuIUltraGrid"
        Me.Tbl_thuIUltraGrid.Size = New System.Drawing.Size(512, 165)
        Me.Tbl_thuIUltraGrid.TabIndex = 1
        Me.Tbl_thuIUltraGrid.Text = "IUltraGrid1"
        Me.Tbl_thuIUltraGrid.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'Tbl_testIUltraDropDown
        '
        Me.Tbl_testIUltraDropDown.DataSource = Me.Tbl_testBindingSource
        UltraGridColumn7.Header.VisiblePosition = 0
        UltraGridColumn8.Header.VisiblePosition = 1
        UltraGridColumn9.Header.VisiblePosition = 2
        UltraGridColumn10.Header.VisiblePosition = 3
        UltraGridColumn11.Header.VisiblePosition = 4
        UltraGridColumn12.Header.VisiblePosition = 5
        UltraGridColumn13.Header.VisiblePosition = 6
        UltraGridColumn14.Header.VisiblePosition = 7
        UltraGridColumn15.Header.VisiblePosition = 8
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15})
        Me.Tbl_testIUltraDropDown.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.Tbl_testIUltraDropDown.DisplayMember = "ten"
        Me.Tbl_testIUltraDropDown.Location = New System.Drawing.Point(317, 29)
        Me.Tbl_testIUltraDropDown.Name = "Tbl_testIUltraDropDown"
        Me.Tbl_testIUltraDropDown.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.Tbl_testIUltraDropDown.Size = New System.Drawing.Size(300, 220)
        Me.Tbl_testIUltraDropDown.TabIndex = 2
        Me.Tbl_testIUltraDropDown.Text = "IUltraDropDown1"
        Me.Tbl_testIUltraDropDown.ValueMember = "ma"
        Me.Tbl_testIUltraDropDown.Visible = False
        '
        'UltraButton1
        '
        Me.UltraButton1.Location = New System.Drawing.Point(12, 200)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton1.TabIndex = 3
        Me.UltraButton1.Text = "UltraButton1"
        '
        'IUltraGrid1
        '
        Me.IUltraGrid1.DataSource = Me.Tbl_thuBindingSource
        UltraGridColumn16.Header.VisiblePosition = 0
        UltraGridColumn17.Header.VisiblePosition = 1
        UltraGridColumn18.Header.VisiblePosition = 2
        UltraGridColumn19.Header.VisiblePosition = 3
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19})
        Me.IUltraGrid1.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.IUltraGrid1.Location = New System.Drawing.Point(12, 264)
        Me.IUltraGrid1.Name = "IUltraGrid1"
        Me.IUltraGrid1.Size = New System.Drawing.Size(562, 244)
        Me.IUltraGrid1.TabIndex = 4
        Me.IUltraGrid1.Text = "IUltraGrid1"
        Me.IUltraGrid1.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'Form19
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(629, 562)
        Me.Controls.Add(Me.IUltraGrid1)
        Me.Controls.Add(Me.UltraButton1)
        Me.Controls.Add(Me.Tbl_thuIUltraGrid)
        Me.Controls.Add(Me.Tbl_testIUltraDropDown)
        Me.Name = "Form19"
        Me.Text = "Form19"
        CType(Me.Tbl_testBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Test4DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuIUltraGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testIUltraDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IUltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Test4DataSet As Grid.test4DataSet
    Friend WithEvents Tbl_thuBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_thuTableAdapter As Grid.test4DataSetTableAdapters.tbl_thuTableAdapter
    Friend WithEvents TableAdapterManager As Grid.test4DataSetTableAdapters.TableAdapterManager
    Friend WithEvents Tbl_thuIUltraGrid As Grid.IUltraGrid
    Friend WithEvents Tbl_testBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_testTableAdapter As Grid.test4DataSetTableAdapters.tbl_testTableAdapter
    Friend WithEvents Tbl_testIUltraDropDown As Grid.IUltraDropDown
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents IUltraGrid1 As Grid.IUltraGrid
    Friend WithEvents IReportViewer1 As Grid.IReportViewer
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
End Class
End Namespace
