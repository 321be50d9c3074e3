Namespace Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form14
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form14))
        Dim tbl_testBand As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_test", -1)
        Dim tbl_thuBand As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_thu", -1)
        Dim maColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma", -1, "Tbl_thuIUltraDropDown")
        Dim tenColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim ngayColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ngay")
        Dim ghichuColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim idColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim nguoidungColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("nguoidung")
        Dim thaotacColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("thaotac")
        Dim thoigianColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("thoigian")
        Dim chinhanhColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("chinhanh")
        Dim ma As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma")
        Dim ten As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim ghichu1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim idColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Me.Test4DataSet = New Grid.test4DataSet
        Me.Tbl_testBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tbl_testTableAdapter = New Grid.test4DataSetTableAdapters.tbl_testTableAdapter
        Me.TableAdapterManager = New Grid.test4DataSetTableAdapters.TableAdapterManager
        Me.Tbl_testBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Tbl_testIUltraGrid = New Grid.IUltraGrid
        Me.Tbl_thuBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tbl_thuTableAdapter = New Grid.test4DataSetTableAdapters.tbl_thuTableAdapter
        Me.Tbl_thuIUltraDropDown = New Grid.IUltraDropDown
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.Tbl_testBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton
        CType(Me.Test4DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tbl_testBindingNavigator.SuspendLayout()
        CType(Me.Tbl_testIUltraGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuIUltraDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Test4DataSet
        '
        Me.Test4DataSet.DataSetName = "test4DataSet"
        Me.Test4DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Tbl_testBindingSource
        '
        Me.Tbl_testBindingSource.DataMember = "tbl_test"
        Me.Tbl_testBindingSource.DataSource = Me.Test4DataSet
        '
        'Tbl_testTableAdapter
        '
        Me.Tbl_testTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.tbl_testTableAdapter = Me.Tbl_testTableAdapter
        Me.TableAdapterManager.tbl_thuTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = Grid.test4DataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'Tbl_testBindingNavigator
        '
        Me.Tbl_testBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.Tbl_testBindingNavigator.BindingSource = Me.Tbl_testBindingSource
        Me.Tbl_testBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.Tbl_testBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.Tbl_testBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.Tbl_testBindingNavigatorSaveItem})
        Me.Tbl_testBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.Tbl_testBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.Tbl_testBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.Tbl_testBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.Tbl_testBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.Tbl_testBindingNavigator.Name = "Tbl_testBindingNavigator"
        Me.Tbl_testBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.Tbl_testBindingNavigator.Size = New System.Drawing.Size(821, 25)
        Me.Tbl_testBindingNavigator.TabIndex = 0
        Me.Tbl_testBindingNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(36, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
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
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'Tbl_testIUltraGrid
        '
        Me.Tbl_testIUltraGrid.DataSource = Me.Tbl_testBindingSource
        maColumn.Header.VisiblePosition = 0
        tenColumn1.Header.VisiblePosition = 1
        ngayColumn.Header.VisiblePosition = 2
        ghichuColumn.Header.VisiblePosition = 3
        idColumn.Header.VisiblePosition = 4
        nguoidungColumn.Header.VisiblePosition = 5
        thaotacColumn.Header.VisiblePosition = 6
        thoigianColumn.Header.VisiblePosition = 7
        chinhanhColumn.Header.VisiblePosition = 8
        tbl_testBand.Columns.AddRange(New Object() {maColumn, tenColumn1, ngayColumn, ghichuColumn, idColumn, nguoidungColumn, thaotacColumn, thoigianColumn, chinhanhColumn})
        Me.Tbl_testIUltraGrid.DisplayLayout.BandsSerializer.Add(tbl_testBand)
        Me.Tbl_testIUltraGrid.Location = New System.Drawing.Point(31, 88)
        Me.Tbl_testIUltraGrid.Name = "Tbl_testIUltraGrid"
        Me.Tbl_testIUltraGrid.Size = New System.Drawing.Size(382, 241)
        Me.Tbl_testIUltraGrid.TabIndex = 1
        Me.Tbl_testIUltraGrid.Text = "IUltraGrid1"
        Me.Tbl_testIUltraGrid.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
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
        ma.Header.VisiblePosition = 0
        ten.Header.VisiblePosition = 1
        ghichu1.Header.VisiblePosition = 2
        idColumn1.Header.VisiblePosition = 3
        tbl_thuBand.Columns.AddRange(New Object() {ma, ten, ghichu1, idColumn1})
        Me.Tbl_thuIUltraDropDown.DisplayLayout.BandsSerializer.Add(tbl_thuBand)
        Me.Tbl_thuIUltraDropDown.DisplayMember = "ten"
        Me.Tbl_thuIUltraDropDown.Location = New System.Drawing.Point(428, 88)
        Me.Tbl_thuIUltraDropDown.Name = "Tbl_thuIUltraDropDown"
        Me.Tbl_thuIUltraDropDown.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.Tbl_thuIUltraDropDown.Size = New System.Drawing.Size(381, 241)
        Me.Tbl_thuIUltraDropDown.TabIndex = 2
        Me.Tbl_thuIUltraDropDown.Text = "IUltraDropDown1"
        Me.Tbl_thuIUltraDropDown.ValueMember = "ma"
        Me.Tbl_thuIUltraDropDown.Visible = False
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
        'Tbl_testBindingNavigatorSaveItem
        '
        Me.Tbl_testBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Tbl_testBindingNavigatorSaveItem.Image = CType(resources.GetObject("Tbl_testBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.Tbl_testBindingNavigatorSaveItem.Name = "Tbl_testBindingNavigatorSaveItem"
        Me.Tbl_testBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.Tbl_testBindingNavigatorSaveItem.Text = "Save Data"
        '
        'Form14
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(821, 385)
        Me.Controls.Add(Me.Tbl_thuIUltraDropDown)
        Me.Controls.Add(Me.Tbl_testIUltraGrid)
        Me.Controls.Add(Me.Tbl_testBindingNavigator)
        Me.Name = "Form14"
        Me.Text = "Form14"
        CType(Me.Test4DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tbl_testBindingNavigator.ResumeLayout(False)
        Me.Tbl_testBindingNavigator.PerformLayout()
        CType(Me.Tbl_testIUltraGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuIUltraDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Test4DataSet As Grid.test4DataSet
    Friend WithEvents Tbl_testBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_testTableAdapter As Grid.test4DataSetTableAdapters.tbl_testTableAdapter
    Friend WithEvents TableAdapterManager As Grid.test4DataSetTableAdapters.TableAdapterManager
    Friend WithEvents Tbl_testBindingNavigator As System.Windows.Forms.BindingNavigator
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
    Friend WithEvents Tbl_testBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tbl_testIUltraGrid As Grid.IUltraGrid
    Friend WithEvents Tbl_thuBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_thuTableAdapter As Grid.test4DataSetTableAdapters.tbl_thuTableAdapter
    Friend WithEvents Tbl_thuIUltraDropDown As Grid.IUltraDropDown
End Class
End Namespace
