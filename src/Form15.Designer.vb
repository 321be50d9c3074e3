Namespace Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form15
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
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_test", -1)
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_test_log", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ngay")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("nguoidung", -1, "Tbl_thuIUltraDropDown")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("thaotac")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("thoigian")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("chinhanh")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ngay")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("nguoidung")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("thaotac")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("thoigian")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("chinhanh")
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_thu", -1)
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Me.Tbl_test_logIUltraComBoEditor = New IUltraComBoEditor
        Me.Tbl_test_logBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Test4DataSet = New Grid.test4DataSet
        Me.Tbl_test_logTableAdapter = New Grid.test4DataSetTableAdapters.tbl_test_logTableAdapter
        Me.TableAdapterManager = New Grid.test4DataSetTableAdapters.TableAdapterManager
        Me.Tbl_testTableAdapter = New Grid.test4DataSetTableAdapters.tbl_testTableAdapter
        Me.Tbl_testIUltraGrid = New IUltraGrid
        Me.Tbl_testBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.UltraButton4 = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton3 = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton2 = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.TableAdapterManager1 = New Grid.test4DataSetTableAdapters.TableAdapterManager
        Me.Tbl_test_logIUltraGrid1 = New IUltraGrid
        Me.UltraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.Tbl_thuBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tbl_thuTableAdapter = New Grid.test4DataSetTableAdapters.tbl_thuTableAdapter
        Me.Tbl_thuIUltraDropDown = New IUltraDropDown
        CType(Me.Tbl_test_logIUltraComBoEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_test_logBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Test4DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testIUltraGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_test_logIUltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuIUltraDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tbl_test_logIUltraComBoEditor
        '
        Me.Tbl_test_logIUltraComBoEditor.DataSource = Me.Tbl_test_logBindingSource1
        Me.Tbl_test_logIUltraComBoEditor.DisplayMember = "ma"
        Me.Tbl_test_logIUltraComBoEditor.Location = New System.Drawing.Point(693, 29)
        Me.Tbl_test_logIUltraComBoEditor.Name = "Tbl_test_logIUltraComBoEditor"
        Me.Tbl_test_logIUltraComBoEditor.Size = New System.Drawing.Size(165, 21)
        Me.Tbl_test_logIUltraComBoEditor.TabIndex = 11
        Me.Tbl_test_logIUltraComBoEditor.Text = "IUltraComBoEditor1"
        Me.Tbl_test_logIUltraComBoEditor.ValueMember = "ma"
        '
        'Tbl_test_logBindingSource1
        '
        Me.Tbl_test_logBindingSource1.DataMember = "tbl_test_log"
        Me.Tbl_test_logBindingSource1.DataSource = Me.Test4DataSet
        '
        'Test4DataSet
        '
        Me.Test4DataSet.DataSetName = "test4DataSet"
        Me.Test4DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Tbl_test_logTableAdapter
        '
        Me.Tbl_test_logTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.tbl_testTableAdapter = Me.Tbl_testTableAdapter
        Me.TableAdapterManager.tbl_thuTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = Grid.test4DataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'Tbl_testTableAdapter
        '
        Me.Tbl_testTableAdapter.ClearBeforeFill = True
        '
        'Tbl_testIUltraGrid
        '
        Me.Tbl_testIUltraGrid.DataSource = Me.Tbl_testBindingSource
        UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        UltraGridColumn1.EditorComponent = Me.Tbl_test_logIUltraComBoEditor
        UltraGridColumn1.Header.Caption = "Mã"
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Hidden = True
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Hidden = True
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn21.Header.VisiblePosition = 5
        UltraGridColumn6.Header.VisiblePosition = 6
        UltraGridColumn7.Header.VisiblePosition = 7
        UltraGridColumn8.Header.VisiblePosition = 8
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn21, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8})
        Me.Tbl_testIUltraGrid.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Tbl_testIUltraGrid.Location = New System.Drawing.Point(12, 238)
        Me.Tbl_testIUltraGrid.Name = "Tbl_testIUltraGrid"
        Me.Tbl_testIUltraGrid.Size = New System.Drawing.Size(868, 209)
        Me.Tbl_testIUltraGrid.TabIndex = 1
        Me.Tbl_testIUltraGrid.Text = "IUltraGrid1"
        Me.Tbl_testIUltraGrid.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'Tbl_testBindingSource
        '
        Me.Tbl_testBindingSource.DataMember = "tbl_test"
        Me.Tbl_testBindingSource.DataSource = Me.Test4DataSet
        '
        'UltraButton4
        '
        Me.UltraButton4.Location = New System.Drawing.Point(265, 477)
        Me.UltraButton4.Name = "UltraButton4"
        Me.UltraButton4.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton4.TabIndex = 11
        Me.UltraButton4.Text = "thoat"
        '
        'UltraButton3
        '
        Me.UltraButton3.Location = New System.Drawing.Point(103, 477)
        Me.UltraButton3.Name = "UltraButton3"
        Me.UltraButton3.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton3.TabIndex = 10
        Me.UltraButton3.Text = "luu"
        '
        'UltraButton2
        '
        Me.UltraButton2.Location = New System.Drawing.Point(184, 477)
        Me.UltraButton2.Name = "UltraButton2"
        Me.UltraButton2.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton2.TabIndex = 9
        Me.UltraButton2.Text = "xoa"
        '
        'UltraButton1
        '
        Me.UltraButton1.Location = New System.Drawing.Point(22, 477)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton1.TabIndex = 8
        Me.UltraButton1.Text = "tao moi"
        '
        'TableAdapterManager1
        '
        Me.TableAdapterManager1.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager1.Connection = Nothing
        Me.TableAdapterManager1.tbl_testTableAdapter = Nothing
        Me.TableAdapterManager1.tbl_thuTableAdapter = Nothing
        Me.TableAdapterManager1.UpdateOrder = Grid.test4DataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'Tbl_test_logIUltraGrid1
        '
        Me.Tbl_test_logIUltraGrid1.DataSource = Me.Tbl_test_logBindingSource1
        UltraGridColumn9.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn9.Header.VisiblePosition = 0
        UltraGridColumn10.Header.Caption = "Tên"
        UltraGridColumn10.Header.VisiblePosition = 1
        UltraGridColumn11.Header.VisiblePosition = 2
        UltraGridColumn12.Header.VisiblePosition = 3
        UltraGridColumn13.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn13.Header.VisiblePosition = 4
        UltraGridColumn13.Hidden = True
        UltraGridColumn14.Header.VisiblePosition = 5
        UltraGridColumn14.Hidden = True
        UltraGridColumn15.Header.VisiblePosition = 6
        UltraGridColumn16.Header.VisiblePosition = 7
        UltraGridColumn17.Header.VisiblePosition = 8
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17})
        UltraGridBand2.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
        UltraGridBand2.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.Tbl_test_logIUltraGrid1.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.Tbl_test_logIUltraGrid1.Location = New System.Drawing.Point(12, 12)
        Me.Tbl_test_logIUltraGrid1.Name = "Tbl_test_logIUltraGrid1"
        Me.Tbl_test_logIUltraGrid1.Size = New System.Drawing.Size(396, 202)
        Me.Tbl_test_logIUltraGrid1.TabIndex = 11
        Me.Tbl_test_logIUltraGrid1.Text = "IUltraGrid1"
        Me.Tbl_test_logIUltraGrid1.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'UltraGridPrintDocument1
        '
        Me.UltraGridPrintDocument1.Grid = Me.Tbl_testIUltraGrid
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
        'Tbl_thuIUltraDropDown
        '
        Me.Tbl_thuIUltraDropDown.DataSource = Me.Tbl_thuBindingSource
        UltraGridColumn18.Header.VisiblePosition = 0
        UltraGridColumn19.Header.VisiblePosition = 1
        UltraGridColumn20.Header.VisiblePosition = 2
        UltraGridColumn22.Header.VisiblePosition = 3
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn22})
        Me.Tbl_thuIUltraDropDown.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.Tbl_thuIUltraDropDown.DisplayMember = "ma"
        Me.Tbl_thuIUltraDropDown.Location = New System.Drawing.Point(423, 12)
        Me.Tbl_thuIUltraDropDown.Name = "Tbl_thuIUltraDropDown"
        Me.Tbl_thuIUltraDropDown.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.Tbl_thuIUltraDropDown.Size = New System.Drawing.Size(300, 220)
        Me.Tbl_thuIUltraDropDown.TabIndex = 11
        Me.Tbl_thuIUltraDropDown.Text = "IUltraDropDown1"
        Me.Tbl_thuIUltraDropDown.ValueMember = "ma"
        '
        'Form15
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(942, 571)
        Me.Controls.Add(Me.Tbl_thuIUltraDropDown)
        Me.Controls.Add(Me.Tbl_test_logIUltraGrid1)
        Me.Controls.Add(Me.Tbl_test_logIUltraComBoEditor)
        Me.Controls.Add(Me.UltraButton4)
        Me.Controls.Add(Me.UltraButton3)
        Me.Controls.Add(Me.UltraButton2)
        Me.Controls.Add(Me.UltraButton1)
        Me.Controls.Add(Me.Tbl_testIUltraGrid)
        Me.Name = "Form15"
        Me.Text = "Form15"
        CType(Me.Tbl_test_logIUltraComBoEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_test_logBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Test4DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testIUltraGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_test_logIUltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuIUltraDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tbl_test_logIUltraGrid As IUltraGrid
    Friend WithEvents Test4DataSet As Grid.test4DataSet
    Friend WithEvents Tbl_test_logBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_test_logTableAdapter As Grid.test4DataSetTableAdapters.tbl_test_logTableAdapter
    Friend WithEvents TableAdapterManager As Grid.test4DataSetTableAdapters.TableAdapterManager
    Friend WithEvents Tbl_testTableAdapter As Grid.test4DataSetTableAdapters.tbl_testTableAdapter
    Friend WithEvents Tbl_testIUltraGrid As IUltraGrid
    Friend WithEvents UltraButton4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Tbl_test_logBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_test_logIUltraComBoEditor As IUltraComBoEditor
    Friend WithEvents Tbl_testBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TableAdapterManager1 As Grid.test4DataSetTableAdapters.TableAdapterManager
    Friend WithEvents Tbl_test_logIUltraGrid1 As IUltraGrid
    Friend WithEvents UltraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Friend WithEvents Tbl_thuBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_thuTableAdapter As Grid.test4DataSetTableAdapters.tbl_thuTableAdapter
    Friend WithEvents Tbl_thuIUltraDropDown As IUltraDropDown
End Class
End Namespace
