Namespace Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_test", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma", -1, "Tbl_thuIUltraDropDown")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ngay")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_thu", -1)
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form5))
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_thu", -1)
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma", -1, "Tbl_thuIUltraDropDown")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Me.Test4DataSet = New Grid.test4DataSet()
        Me.Tbl_testBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tbl_testTableAdapter = New Grid.test4DataSetTableAdapters.tbl_testTableAdapter()
        Me.TableAdapterManager = New Grid.test4DataSetTableAdapters.TableAdapterManager()
        Me.Tbl_testIUltraGrid = New Grid.IUltraGrid()
        Me.Tbl_thuBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tbl_thuTableAdapter = New Grid.test4DataSetTableAdapters.tbl_thuTableAdapter()
        Me.Tbl_thuIUltraDropDown = New Grid.IUltraDropDown()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.Tbl_testBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.Tbl_testBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
        Me.btnLuu = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton2 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton3 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton4 = New Infragistics.Win.Misc.UltraButton()
        Me.IUltraGrid1 = New Grid.IUltraGrid()
        CType(Me.Test4DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testIUltraGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuIUltraDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tbl_testBindingNavigator.SuspendLayout()
        CType(Me.IUltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Tbl_testIUltraGrid
        '
        Me.Tbl_testIUltraGrid.DataSource = Me.Tbl_testBindingSource
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.Tbl_testIUltraGrid.DisplayLayout.Appearance = Appearance1
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5})
        Me.Tbl_testIUltraGrid.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Tbl_testIUltraGrid.DisplayLayout.InterBandSpacing = 10
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.Tbl_testIUltraGrid.DisplayLayout.Override.CardAreaAppearance = Appearance2
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.ForeColor = System.Drawing.Color.Black
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.Tbl_testIUltraGrid.DisplayLayout.Override.HeaderAppearance = Appearance3
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Tbl_testIUltraGrid.DisplayLayout.Override.RowAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.Tbl_testIUltraGrid.DisplayLayout.Override.RowSelectorAppearance = Appearance5
        Me.Tbl_testIUltraGrid.DisplayLayout.Override.RowSelectorWidth = 12
        Me.Tbl_testIUltraGrid.DisplayLayout.Override.RowSpacingBefore = 2
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.Tbl_testIUltraGrid.DisplayLayout.Override.SelectedRowAppearance = Appearance6
        Me.Tbl_testIUltraGrid.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Tbl_testIUltraGrid.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.Tbl_testIUltraGrid.Location = New System.Drawing.Point(12, 87)
        Me.Tbl_testIUltraGrid.Name = "Tbl_testIUltraGrid"
        Me.Tbl_testIUltraGrid.Size = New System.Drawing.Size(379, 315)
        Me.Tbl_testIUltraGrid.TabIndex = 1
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
        UltraGridColumn6.Header.VisiblePosition = 0
        UltraGridColumn7.Header.VisiblePosition = 1
        UltraGridColumn8.Header.VisiblePosition = 2
        UltraGridColumn9.Header.VisiblePosition = 3
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9})
        Me.Tbl_thuIUltraDropDown.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.Tbl_thuIUltraDropDown.DisplayMember = "ma"
        Me.Tbl_thuIUltraDropDown.Location = New System.Drawing.Point(397, 87)
        Me.Tbl_thuIUltraDropDown.Name = "Tbl_thuIUltraDropDown"
        Me.Tbl_thuIUltraDropDown.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.Tbl_thuIUltraDropDown.Size = New System.Drawing.Size(96, 220)
        Me.Tbl_thuIUltraDropDown.TabIndex = 2
        Me.Tbl_thuIUltraDropDown.Text = "IUltraDropDown1"
        Me.Tbl_thuIUltraDropDown.ValueMember = "ma"
        Me.Tbl_thuIUltraDropDown.Visible = False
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
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(36, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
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
        'Tbl_testBindingNavigatorSaveItem
        '
        Me.Tbl_testBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Tbl_testBindingNavigatorSaveItem.Image = CType(resources.GetObject("Tbl_testBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.Tbl_testBindingNavigatorSaveItem.Name = "Tbl_testBindingNavigatorSaveItem"
        Me.Tbl_testBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.Tbl_testBindingNavigatorSaveItem.Text = "Save Data"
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
        Me.Tbl_testBindingNavigator.Size = New System.Drawing.Size(835, 25)
        Me.Tbl_testBindingNavigator.TabIndex = 0
        Me.Tbl_testBindingNavigator.Text = "BindingNavigator1"
        '
        'UltraButton1
        '
        Me.UltraButton1.Location = New System.Drawing.Point(12, 408)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton1.TabIndex = 3
        Me.UltraButton1.Text = "Tạo mới"
        '
        'btnLuu
        '
        Me.btnLuu.Location = New System.Drawing.Point(93, 408)
        Me.btnLuu.Name = "btnLuu"
        Me.btnLuu.Size = New System.Drawing.Size(75, 23)
        Me.btnLuu.TabIndex = 5
        Me.btnLuu.Text = "Lưu"
        '
        'UltraButton2
        '
        Me.UltraButton2.Location = New System.Drawing.Point(174, 408)
        Me.UltraButton2.Name = "UltraButton2"
        Me.UltraButton2.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton2.TabIndex = 6
        Me.UltraButton2.Text = "Xóa"
        '
        'UltraButton3
        '
        Me.UltraButton3.Location = New System.Drawing.Point(255, 408)
        Me.UltraButton3.Name = "UltraButton3"
        Me.UltraButton3.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton3.TabIndex = 7
        Me.UltraButton3.Text = "In"
        '
        'UltraButton4
        '
        Me.UltraButton4.Location = New System.Drawing.Point(336, 408)
        Me.UltraButton4.Name = "UltraButton4"
        Me.UltraButton4.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton4.TabIndex = 8
        Me.UltraButton4.Text = "Thoát"
        '
        'IUltraGrid1
        '
        Me.IUltraGrid1.DataSource = Me.Tbl_thuBindingSource
        UltraGridColumn10.Header.VisiblePosition = 0
        UltraGridColumn11.Header.VisiblePosition = 1
        UltraGridColumn12.Header.VisiblePosition = 2
        UltraGridColumn13.Header.VisiblePosition = 3
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13})
        Me.IUltraGrid1.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.IUltraGrid1.Location = New System.Drawing.Point(499, 69)
        Me.IUltraGrid1.Name = "IUltraGrid1"
        Me.IUltraGrid1.Size = New System.Drawing.Size(303, 315)
        Me.IUltraGrid1.TabIndex = 9
        Me.IUltraGrid1.Text = "IUltraGrid1"
        Me.IUltraGrid1.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(835, 443)
        Me.Controls.Add(Me.IUltraGrid1)
        Me.Controls.Add(Me.UltraButton4)
        Me.Controls.Add(Me.UltraButton3)
        Me.Controls.Add(Me.UltraButton2)
        Me.Controls.Add(Me.btnLuu)
        Me.Controls.Add(Me.UltraButton1)
        Me.Controls.Add(Me.Tbl_thuIUltraDropDown)
        Me.Controls.Add(Me.Tbl_testIUltraGrid)
        Me.Controls.Add(Me.Tbl_testBindingNavigator)
        Me.Name = "Form5"
        Me.Text = "Form5"
        CType(Me.Test4DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testIUltraGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuIUltraDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tbl_testBindingNavigator.ResumeLayout(False)
        Me.Tbl_testBindingNavigator.PerformLayout()
        CType(Me.IUltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Test4DataSet As Grid.test4DataSet
    Friend WithEvents Tbl_testBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_testTableAdapter As Grid.test4DataSetTableAdapters.tbl_testTableAdapter
    Friend WithEvents TableAdapterManager As Grid.test4DataSetTableAdapters.TableAdapterManager
    Friend WithEvents Tbl_testIUltraGrid As Grid.IUltraGrid
    Friend WithEvents Tbl_thuBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_thuTableAdapter As Grid.test4DataSetTableAdapters.tbl_thuTableAdapter
    Friend WithEvents Tbl_thuIUltraDropDown As Grid.IUltraDropDown
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tbl_testBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tbl_testBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnLuu As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents IUltraGrid1 As Grid.IUltraGrid
End Class
End Namespace
