Namespace Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form7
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
        Dim DropDownEditorButton5 As Infragistics.Win.UltraWinEditors.DropDownEditorButton = New Infragistics.Win.UltraWinEditors.DropDownEditorButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form7))
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_test", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma", -1, "Tbl_thuIUltraDropDown")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ngay")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_thu", -1)
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_thu", -1)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_test", -1)
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma", -1, "Tbl_thuIUltraDropDown")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ngay")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Me.Tbl_testIUltraGrid1 = New Grid.IUltraGrid
        Me.Tbl_testBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Test4DataSet = New Grid.test4DataSet
        Me.UltraComboEditor1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Tbl_thuBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tbl_testBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tbl_testTableAdapter = New Grid.test4DataSetTableAdapters.tbl_testTableAdapter
        Me.TableAdapterManager = New Grid.test4DataSetTableAdapters.TableAdapterManager
        Me.Tbl_testBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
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
        Me.Tbl_testBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton
        Me.Tbl_thuTableAdapter = New Grid.test4DataSetTableAdapters.tbl_thuTableAdapter
        Me.Button1 = New System.Windows.Forms.Button
        Me.Tbl_thuIUltraDropDown = New Grid.IUltraDropDown
        Me.Tbl_thuBindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tbl_thuIUltraCombo = New Grid.IUltraCombo
        Me.Tbl_thuIUltraGrid = New Grid.IUltraGrid
        Me.Tbl_testIUltraGrid = New Grid.IUltraGrid
        CType(Me.Tbl_testIUltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Test4DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tbl_testBindingNavigator.SuspendLayout()
        CType(Me.Tbl_thuIUltraDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuBindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuIUltraCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuIUltraGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testIUltraGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tbl_testIUltraGrid1
        '
        Me.Tbl_testIUltraGrid1.DataSource = Me.Tbl_testBindingSource1
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn6.Header.VisiblePosition = 1
        UltraGridColumn8.Header.VisiblePosition = 2
        UltraGridColumn9.Header.VisiblePosition = 3
        UltraGridColumn2.Header.VisiblePosition = 4
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn6, UltraGridColumn8, UltraGridColumn9, UltraGridColumn2})
        Me.Tbl_testIUltraGrid1.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Tbl_testIUltraGrid1.Location = New System.Drawing.Point(482, 41)
        Me.Tbl_testIUltraGrid1.Name = "Tbl_testIUltraGrid1"
        Me.Tbl_testIUltraGrid1.Size = New System.Drawing.Size(300, 220)
        Me.Tbl_testIUltraGrid1.TabIndex = 7
        Me.Tbl_testIUltraGrid1.Text = "IUltraGrid1"
        Me.Tbl_testIUltraGrid1.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        Me.Tbl_testIUltraGrid1.Visible = False
        '
        'Tbl_testBindingSource1
        '
        Me.Tbl_testBindingSource1.DataMember = "tbl_test"
        Me.Tbl_testBindingSource1.DataSource = Me.Test4DataSet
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
        'Tbl_thuBindingSource1
        '
        Me.Tbl_thuBindingSource1.DataMember = "tbl_thu"
        Me.Tbl_thuBindingSource1.DataSource = Me.Test4DataSet
        '
        'UltraComboEditor1
        '
        DropDownEditorButton5.Control = Me.Tbl_testIUltraGrid1
        DropDownEditorButton5.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.UltraComboEditor1.ButtonsLeft.Add(DropDownEditorButton5)
        Me.UltraComboEditor1.DataSource = Me.Tbl_thuBindingSource1
        Me.UltraComboEditor1.DisplayMember = "ma"
        Me.UltraComboEditor1.Location = New System.Drawing.Point(314, 58)
        Me.UltraComboEditor1.Name = "UltraComboEditor1"
        Me.UltraComboEditor1.ShowInkButton = CType(2, Infragistics.Win.ShowInkButton)
        Me.UltraComboEditor1.Size = New System.Drawing.Size(117, 21)
        Me.UltraComboEditor1.TabIndex = 5
        Me.UltraComboEditor1.Text = "UltraComboEditor1"
        Me.UltraComboEditor1.ValueMember = "ma"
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
        Me.Tbl_testBindingNavigator.Size = New System.Drawing.Size(985, 25)
        Me.Tbl_testBindingNavigator.TabIndex = 0
        Me.Tbl_testBindingNavigator.Text = "BindingNavigator1"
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
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(36, 22)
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
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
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
        'Tbl_testBindingNavigatorSaveItem
        '
        Me.Tbl_testBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Tbl_testBindingNavigatorSaveItem.Image = CType(resources.GetObject("Tbl_testBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.Tbl_testBindingNavigatorSaveItem.Name = "Tbl_testBindingNavigatorSaveItem"
        Me.Tbl_testBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.Tbl_testBindingNavigatorSaveItem.Text = "Save Data"
        '
        'Tbl_thuTableAdapter
        '
        Me.Tbl_thuTableAdapter.ClearBeforeFill = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(58, 110)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Lưu"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Tbl_thuIUltraDropDown
        '
        Me.Tbl_thuIUltraDropDown.DataSource = Me.Tbl_thuBindingSource1
        Me.Tbl_thuIUltraDropDown.DisplayMember = "ma"
        Me.Tbl_thuIUltraDropDown.Location = New System.Drawing.Point(650, 166)
        Me.Tbl_thuIUltraDropDown.Name = "Tbl_thuIUltraDropDown"
        Me.Tbl_thuIUltraDropDown.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.Tbl_thuIUltraDropDown.Size = New System.Drawing.Size(300, 220)
        Me.Tbl_thuIUltraDropDown.TabIndex = 2
        Me.Tbl_thuIUltraDropDown.Text = "IUltraDropDown1"
        Me.Tbl_thuIUltraDropDown.ValueMember = "ma"
        Me.Tbl_thuIUltraDropDown.Visible = False
        '
        'Tbl_thuBindingSource2
        '
        Me.Tbl_thuBindingSource2.DataMember = "tbl_thu"
        Me.Tbl_thuBindingSource2.DataSource = Me.Test4DataSet
        '
        'Tbl_thuIUltraCombo
        '
        Me.Tbl_thuIUltraCombo.AutoCompleteMode = CType(1, Infragistics.Win.AutoCompleteMode)
        Me.Tbl_thuIUltraCombo.CheckedListSettings.CheckStateMember = ""
        Me.Tbl_thuIUltraCombo.DataSource = Me.Tbl_thuBindingSource2
        UltraGridColumn12.Header.VisiblePosition = 0
        UltraGridColumn3.Header.VisiblePosition = 1
        UltraGridColumn7.Header.VisiblePosition = 2
        UltraGridColumn13.Header.VisiblePosition = 3
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn12, UltraGridColumn3, UltraGridColumn7, UltraGridColumn13})
        Me.Tbl_thuIUltraCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.Tbl_thuIUltraCombo.DisplayMember = "ma"
        Me.Tbl_thuIUltraCombo.Location = New System.Drawing.Point(176, 108)
        Me.Tbl_thuIUltraCombo.Name = "Tbl_thuIUltraCombo"
        Me.Tbl_thuIUltraCombo.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.Tbl_thuIUltraCombo.Size = New System.Drawing.Size(300, 20)
        Me.Tbl_thuIUltraCombo.TabIndex = 6
        Me.Tbl_thuIUltraCombo.Text = "IUltraCombo1"
        Me.Tbl_thuIUltraCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.Tbl_thuIUltraCombo.ValueMember = "id"
        '
        'Tbl_thuIUltraGrid
        '
        Me.Tbl_thuIUltraGrid.DataSource = Me.Tbl_thuBindingSource2
        UltraGridColumn4.Header.VisiblePosition = 0
        UltraGridColumn10.Header.VisiblePosition = 1
        UltraGridColumn11.Header.VisiblePosition = 2
        UltraGridColumn14.Header.VisiblePosition = 3
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn4, UltraGridColumn10, UltraGridColumn11, UltraGridColumn14})
        Me.Tbl_thuIUltraGrid.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.Tbl_thuIUltraGrid.Location = New System.Drawing.Point(396, 166)
        Me.Tbl_thuIUltraGrid.Name = "Tbl_thuIUltraGrid"
        Me.Tbl_thuIUltraGrid.Size = New System.Drawing.Size(300, 220)
        Me.Tbl_thuIUltraGrid.TabIndex = 6
        Me.Tbl_thuIUltraGrid.Text = "IUltraGrid1"
        Me.Tbl_thuIUltraGrid.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'Tbl_testIUltraGrid
        '
        Me.Tbl_testIUltraGrid.DataSource = Me.Tbl_testBindingSource1
        UltraGridColumn5.EditorComponent = Me.UltraComboEditor1
        UltraGridColumn5.Header.VisiblePosition = 0
        UltraGridColumn16.Header.VisiblePosition = 1
        UltraGridColumn17.Header.VisiblePosition = 2
        UltraGridColumn18.Header.VisiblePosition = 3
        UltraGridColumn15.Header.VisiblePosition = 4
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn5, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn15})
        Me.Tbl_testIUltraGrid.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.Tbl_testIUltraGrid.Location = New System.Drawing.Point(77, 166)
        Me.Tbl_testIUltraGrid.Name = "Tbl_testIUltraGrid"
        Me.Tbl_testIUltraGrid.Size = New System.Drawing.Size(300, 220)
        Me.Tbl_testIUltraGrid.TabIndex = 6
        Me.Tbl_testIUltraGrid.Text = "IUltraGrid1"
        Me.Tbl_testIUltraGrid.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'Form7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(985, 480)
        Me.Controls.Add(Me.Tbl_testIUltraGrid1)
        Me.Controls.Add(Me.Tbl_testIUltraGrid)
        Me.Controls.Add(Me.Tbl_thuIUltraGrid)
        Me.Controls.Add(Me.Tbl_thuIUltraCombo)
        Me.Controls.Add(Me.UltraComboEditor1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Tbl_thuIUltraDropDown)
        Me.Controls.Add(Me.Tbl_testBindingNavigator)
        Me.Name = "Form7"
        Me.Text = "Form7"
        CType(Me.Tbl_testIUltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Test4DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tbl_testBindingNavigator.ResumeLayout(False)
        Me.Tbl_testBindingNavigator.PerformLayout()
        CType(Me.Tbl_thuIUltraDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuBindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuIUltraCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuIUltraGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testIUltraGrid, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents Tbl_thuTableAdapter As Grid.test4DataSetTableAdapters.tbl_thuTableAdapter
    Friend WithEvents Tbl_thuIUltraDropDown As Grid.IUltraDropDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents UltraComboEditor1 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Tbl_thuBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_thuBindingSource2 As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_thuIUltraCombo As Grid.IUltraCombo
    Friend WithEvents Tbl_thuIUltraGrid As Grid.IUltraGrid
    Friend WithEvents Tbl_testBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_testIUltraGrid As Grid.IUltraGrid
    Friend WithEvents Tbl_testIUltraGrid1 As Grid.IUltraGrid
End Class
End Namespace
