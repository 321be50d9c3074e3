Namespace Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form25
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form25))
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_thu", -1)
        Dim ma_thu As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma")
        Dim ten_thu As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim ghichu_thu As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim id_thu As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_test", -1)
        Dim ma As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma")
        Dim ten_test As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim ngay As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ngay")
        Dim ghichu As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim id As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim nguoidung As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("nguoidung")
        Dim thaotac As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("thaotac")
        Dim thoigian As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("thoigian")
        Dim chinhanh As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("chinhanh")
        Me.ErpharmaDataSet = New Grid.erpharmaDataSet
        Me.DmkhachhangBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmkhachhangTableAdapter = New Grid.erpharmaDataSetTableAdapters.dmkhachhangTableAdapter
        Me.TableAdapterManager = New Grid.erpharmaDataSetTableAdapters.TableAdapterManager
        Me.DmkhachhangBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.DmkhachhangBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton
        Me.DmkhachhangIUltraGrid = New Grid.IUltraGrid
        Me.Tbl_thuBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Test4DataSet = New Grid.test4DataSet
        Me.Tbl_thuTableAdapter = New Grid.test4DataSetTableAdapters.tbl_thuTableAdapter
        Me.TableAdapterManager1 = New Grid.test4DataSetTableAdapters.TableAdapterManager
        Me.Tbl_testTableAdapter = New Grid.test4DataSetTableAdapters.tbl_testTableAdapter
        Me.Tbl_testBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tbl_testIUltraGrid = New Grid.IUltraGrid
        Me.Button1 = New System.Windows.Forms.Button
        CType(Me.ErpharmaDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DmkhachhangBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DmkhachhangBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DmkhachhangBindingNavigator.SuspendLayout()
        CType(Me.DmkhachhangIUltraGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Test4DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testIUltraGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ErpharmaDataSet
        '
        Me.ErpharmaDataSet.DataSetName = "erpharmaDataSet"
        Me.ErpharmaDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DmkhachhangBindingSource
        '
        Me.DmkhachhangBindingSource.DataMember = "dmkhachhang"
        Me.DmkhachhangBindingSource.DataSource = Me.ErpharmaDataSet
        '
        'DmkhachhangTableAdapter
        '
        Me.DmkhachhangTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.dmkhachhangTableAdapter = Me.DmkhachhangTableAdapter
        Me.TableAdapterManager.ketoantienmat_thongtinchinhTableAdapter = Nothing
        Me.TableAdapterManager.ketoantienmat_thongtinthueTableAdapter = Nothing
        Me.TableAdapterManager.ketoantienmatTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = Grid.erpharmaDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'DmkhachhangBindingNavigator
        '
        Me.DmkhachhangBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.DmkhachhangBindingNavigator.BindingSource = Me.DmkhachhangBindingSource
        Me.DmkhachhangBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.DmkhachhangBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.DmkhachhangBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.DmkhachhangBindingNavigatorSaveItem})
        Me.DmkhachhangBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.DmkhachhangBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.DmkhachhangBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.DmkhachhangBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.DmkhachhangBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.DmkhachhangBindingNavigator.Name = "DmkhachhangBindingNavigator"
        Me.DmkhachhangBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.DmkhachhangBindingNavigator.Size = New System.Drawing.Size(579, 25)
        Me.DmkhachhangBindingNavigator.TabIndex = 0
        Me.DmkhachhangBindingNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Add new"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Delete"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'DmkhachhangBindingNavigatorSaveItem
        '
        Me.DmkhachhangBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DmkhachhangBindingNavigatorSaveItem.Image = CType(resources.GetObject("DmkhachhangBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.DmkhachhangBindingNavigatorSaveItem.Name = "DmkhachhangBindingNavigatorSaveItem"
        Me.DmkhachhangBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.DmkhachhangBindingNavigatorSaveItem.Text = "Save Data"
        '
        'DmkhachhangIUltraGrid
        '
        Me.DmkhachhangIUltraGrid.DataSource = Me.Tbl_thuBindingSource
        ma_thu.Header.VisiblePosition = 0
        ten_thu.Header.VisiblePosition = 1
        ghichu_thu.Header.VisiblePosition = 2
        id_thu.Header.VisiblePosition = 3
        UltraGridBand1.Columns.AddRange(New Object() {ma_thu, ten_thu, ghichu_thu, id_thu})
        Me.DmkhachhangIUltraGrid.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.DmkhachhangIUltraGrid.Location = New System.Drawing.Point(12, 169)
        Me.DmkhachhangIUltraGrid.Name = "DmkhachhangIUltraGrid"
        Me.DmkhachhangIUltraGrid.Size = New System.Drawing.Size(519, 133)
        Me.DmkhachhangIUltraGrid.TabIndex = 1
        Me.DmkhachhangIUltraGrid.Text = "IUltraGrid1"
        Me.DmkhachhangIUltraGrid.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'Tbl_thuBindingSource
        '
        Me.Tbl_thuBindingSource.DataMember = "tbl_thu"
        Me.Tbl_thuBindingSource.DataSource = Me.Test4DataSet
        '
        'Test4DataSet
        '
        Me.Test4DataSet.DataSetName = "test4DataSet"
        Me.Test4DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Tbl_thuTableAdapter
        '
        Me.Tbl_thuTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager1
        '
        Me.TableAdapterManager1.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager1.tbl_testTableAdapter = Me.Tbl_testTableAdapter
        Me.TableAdapterManager1.tbl_thuTableAdapter = Me.Tbl_thuTableAdapter
        Me.TableAdapterManager1.UpdateOrder = Grid.test4DataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'Tbl_testTableAdapter
        '
        Me.Tbl_testTableAdapter.ClearBeforeFill = True
        '
        'Tbl_testBindingSource
        '
        Me.Tbl_testBindingSource.DataMember = "tbl_test"
        Me.Tbl_testBindingSource.DataSource = Me.Test4DataSet
        '
        'Tbl_testIUltraGrid
        '
        Me.Tbl_testIUltraGrid.DataSource = Me.Tbl_testBindingSource
        ma.Header.VisiblePosition = 0
        ma.Width = 86
        ten_test.Header.VisiblePosition = 1
        ngay.Header.VisiblePosition = 2
        ghichu.Header.VisiblePosition = 3
        id.Header.VisiblePosition = 4
        nguoidung.Header.VisiblePosition = 5
        thaotac.Header.VisiblePosition = 6
        thoigian.Header.VisiblePosition = 7
        chinhanh.Header.VisiblePosition = 8
        UltraGridBand2.Columns.AddRange(New Object() {ma, ten_test, ngay, ghichu, id, nguoidung, thaotac, thoigian, chinhanh})
        Me.Tbl_testIUltraGrid.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.Tbl_testIUltraGrid.Location = New System.Drawing.Point(12, 41)
        Me.Tbl_testIUltraGrid.Name = "Tbl_testIUltraGrid"
        Me.Tbl_testIUltraGrid.Size = New System.Drawing.Size(519, 122)
        Me.Tbl_testIUltraGrid.TabIndex = 2
        Me.Tbl_testIUltraGrid.Text = "IUltraGrid1"
        Me.Tbl_testIUltraGrid.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(275, 336)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form25
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(579, 380)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Tbl_testIUltraGrid)
        Me.Controls.Add(Me.DmkhachhangIUltraGrid)
        Me.Controls.Add(Me.DmkhachhangBindingNavigator)
        Me.Name = "Form25"
        Me.Text = "Form25"
        CType(Me.ErpharmaDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DmkhachhangBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DmkhachhangBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DmkhachhangBindingNavigator.ResumeLayout(False)
        Me.DmkhachhangBindingNavigator.PerformLayout()
        CType(Me.DmkhachhangIUltraGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Test4DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testIUltraGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ErpharmaDataSet As Grid.erpharmaDataSet
    Friend WithEvents DmkhachhangBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DmkhachhangTableAdapter As Grid.erpharmaDataSetTableAdapters.dmkhachhangTableAdapter
    Friend WithEvents TableAdapterManager As Grid.erpharmaDataSetTableAdapters.TableAdapterManager
    Friend WithEvents DmkhachhangBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DmkhachhangBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents DmkhachhangIUltraGrid As Grid.IUltraGrid
    Friend WithEvents Test4DataSet As Grid.test4DataSet
    Friend WithEvents Tbl_thuBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_thuTableAdapter As Grid.test4DataSetTableAdapters.tbl_thuTableAdapter
    Friend WithEvents TableAdapterManager1 As Grid.test4DataSetTableAdapters.TableAdapterManager
    Friend WithEvents Tbl_testTableAdapter As Grid.test4DataSetTableAdapters.tbl_testTableAdapter
    Friend WithEvents Tbl_testBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_testIUltraGrid As Grid.IUltraGrid
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
End Namespace
