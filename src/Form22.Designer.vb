Namespace Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form22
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
        Dim Tbl_thuIUltraGrid_DisplayLayout_Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_thu", -1)
        Dim Tbl_thuIUltraGrid_DisplayLayout_Band0_Column0 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma", -1, "Tbl_thuIUltraDropDown")
        Dim Tbl_thuIUltraGrid_DisplayLayout_Band0_Column1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim Tbl_thuIUltraGrid_DisplayLayout_Band0_Column2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim Tbl_thuIUltraGrid_DisplayLayout_Band0_Column6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim Tbl_testIUltraDropDown_DisplayLayout_Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_test", -1)
        Dim Tbl_testIUltraDropDown_DisplayLayout_Band0_Column0 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma")
        Dim Tbl_testIUltraDropDown_DisplayLayout_Band0_Column1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim Tbl_testIUltraDropDown_DisplayLayout_Band0_Column2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ngay")
        Dim Tbl_testIUltraDropDown_DisplayLayout_Band0_Column3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim Tbl_testIUltraDropDown_DisplayLayout_Band0_Column4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim Tbl_testIUltraDropDown_DisplayLayout_Band0_Column5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("nguoidung")
        Dim Tbl_testIUltraDropDown_DisplayLayout_Band0_Column6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("thaotac")
        Dim Tbl_testIUltraDropDown_DisplayLayout_Band0_Column7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("thoigian")
        Dim Tbl_testIUltraDropDown_DisplayLayout_Band0_Column8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("chinhanh")
        Dim Tbl_thuIUltraDropDown_DisplayLayout_Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tbl_thu", -1)
        Dim Tbl_thuIUltraDropDown_DisplayLayout_Band0_Column0 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ma")
        Dim Tbl_thuIUltraDropDown_DisplayLayout_Band0_Column1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ten")
        Dim Tbl_thuIUltraDropDown_DisplayLayout_Band0_Column2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ghichu")
        Dim Tbl_thuIUltraDropDown_DisplayLayout_Band0_Column3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form22))
        Me.Test4DataSet1 = New Grid.test4DataSet()
        Me.Tbl_thuBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tbl_thuTableAdapter = New Grid.test4DataSetTableAdapters.tbl_thuTableAdapter()
        Me.Tbl_thuBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tbl_thuIUltraGrid = New Grid.IUltraGrid()
        Me.UltraGridBagLayoutPanel1 = New Infragistics.Win.Misc.UltraGridBagLayoutPanel()
        Me.Tbl_testBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tbl_testTableAdapter1 = New Grid.test4DataSetTableAdapters.tbl_testTableAdapter()
        Me.Tbl_testIUltraDropDown = New Grid.IUltraDropDown()
        Me.Tbl_thuIUltraDropDown = New Grid.IUltraDropDown()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.Tbl_thuBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        CType(Me.Test4DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tbl_thuBindingNavigator.SuspendLayout()
        CType(Me.Tbl_thuIUltraGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGridBagLayoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testIUltraDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuIUltraDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Test4DataSet1
        '
        Me.Test4DataSet1.DataSetName = "test4DataSet"
        Me.Test4DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Tbl_thuBindingSource
        '
        Me.Tbl_thuBindingSource.DataMember = "tbl_thu"
        Me.Tbl_thuBindingSource.DataSource = Me.Test4DataSet1
        '
        'Tbl_thuTableAdapter
        '
        Me.Tbl_thuTableAdapter.ClearBeforeFill = True
        '
        'Tbl_thuBindingNavigator
        '
        Me.Tbl_thuBindingNavigator.AddNewItem = Me.ToolStripButton5
        Me.Tbl_thuBindingNavigator.BindingSource = Me.Tbl_thuBindingSource
        Me.Tbl_thuBindingNavigator.CountItem = Me.ToolStripLabel1
        Me.Tbl_thuBindingNavigator.DeleteItem = Me.ToolStripButton6
        Me.Tbl_thuBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripTextBox1, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripSeparator3, Me.ToolStripButton5, Me.ToolStripButton6, Me.Tbl_thuBindingNavigatorSaveItem})
        Me.Tbl_thuBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.Tbl_thuBindingNavigator.MoveFirstItem = Me.ToolStripButton1
        Me.Tbl_thuBindingNavigator.MoveLastItem = Me.ToolStripButton4
        Me.Tbl_thuBindingNavigator.MoveNextItem = Me.ToolStripButton3
        Me.Tbl_thuBindingNavigator.MovePreviousItem = Me.ToolStripButton2
        Me.Tbl_thuBindingNavigator.Name = "Tbl_thuBindingNavigator"
        Me.Tbl_thuBindingNavigator.PositionItem = Me.ToolStripTextBox1
        Me.Tbl_thuBindingNavigator.Size = New System.Drawing.Size(890, 25)
        Me.Tbl_thuBindingNavigator.TabIndex = 0
        Me.Tbl_thuBindingNavigator.Text = "BindingNavigator1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(36, 22)
        Me.ToolStripLabel1.Text = "of {0}"
        Me.ToolStripLabel1.ToolTipText = "Total number of items"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.AccessibleName = "Position"
        Me.ToolStripTextBox1.AutoSize = False
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(50, 23)
        Me.ToolStripTextBox1.Text = "0"
        Me.ToolStripTextBox1.ToolTipText = "Current position"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'Tbl_thuIUltraGrid
        '
        Me.Tbl_thuIUltraGrid.DataSource = Me.Tbl_thuBindingSource
        Tbl_thuIUltraGrid_DisplayLayout_Band0.CardSettings.AutoFit = True
        Tbl_thuIUltraGrid_DisplayLayout_Band0.CardSettings.MaxCardAreaCols = 1
        Tbl_thuIUltraGrid_DisplayLayout_Band0.CardSettings.MaxCardAreaRows = 1
        Tbl_thuIUltraGrid_DisplayLayout_Band0.CardSettings.Style = Infragistics.Win.UltraWinGrid.CardStyle.StandardLabels
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column0.Header.VisiblePosition = 0
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column0.RowLayoutColumnInfo.OriginX = 0
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column0.RowLayoutColumnInfo.OriginY = 0
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column0.RowLayoutColumnInfo.SpanX = 2
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column0.RowLayoutColumnInfo.SpanY = 2
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column0.TabIndex = 1
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column1.Header.VisiblePosition = 1
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column1.RowLayoutColumnInfo.OriginX = 0
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column1.RowLayoutColumnInfo.OriginY = 2
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column1.RowLayoutColumnInfo.SpanX = 2
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column1.RowLayoutColumnInfo.SpanY = 2
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column1.TabIndex = 3
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column2.Header.VisiblePosition = 2
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column2.RowLayoutColumnInfo.OriginX = 0
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column2.RowLayoutColumnInfo.OriginY = 4
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column2.RowLayoutColumnInfo.SpanX = 2
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column2.RowLayoutColumnInfo.SpanY = 2
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column2.TabIndex = 2
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column6.Header.VisiblePosition = 3
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column6.RowLayoutColumnInfo.OriginX = 2
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column6.RowLayoutColumnInfo.OriginY = 0
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column6.RowLayoutColumnInfo.SpanX = 2
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column6.RowLayoutColumnInfo.SpanY = 2
        Tbl_thuIUltraGrid_DisplayLayout_Band0_Column6.TabIndex = 4
        Tbl_thuIUltraGrid_DisplayLayout_Band0.Columns.AddRange(New Object() {Tbl_thuIUltraGrid_DisplayLayout_Band0_Column0, Tbl_thuIUltraGrid_DisplayLayout_Band0_Column1, Tbl_thuIUltraGrid_DisplayLayout_Band0_Column2, Tbl_thuIUltraGrid_DisplayLayout_Band0_Column6})
        Me.Tbl_thuIUltraGrid.DisplayLayout.BandsSerializer.Add(Tbl_thuIUltraGrid_DisplayLayout_Band0)
        Me.Tbl_thuIUltraGrid.Location = New System.Drawing.Point(12, 78)
        Me.Tbl_thuIUltraGrid.Name = "Tbl_thuIUltraGrid"
        Me.Tbl_thuIUltraGrid.Size = New System.Drawing.Size(441, 220)
        Me.Tbl_thuIUltraGrid.TabIndex = 1
        Me.Tbl_thuIUltraGrid.Text = "IUltraGrid1"
        Me.Tbl_thuIUltraGrid.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'UltraGridBagLayoutPanel1
        '
        Me.UltraGridBagLayoutPanel1.ExpandToFitHeight = True
        Me.UltraGridBagLayoutPanel1.ExpandToFitWidth = True
        Me.UltraGridBagLayoutPanel1.Location = New System.Drawing.Point(88, 315)
        Me.UltraGridBagLayoutPanel1.Name = "UltraGridBagLayoutPanel1"
        Me.UltraGridBagLayoutPanel1.Size = New System.Drawing.Size(200, 10)
        Me.UltraGridBagLayoutPanel1.TabIndex = 2
        '
        'Tbl_testBindingSource1
        '
        Me.Tbl_testBindingSource1.DataMember = "tbl_test"
        Me.Tbl_testBindingSource1.DataSource = Me.Test4DataSet1
        '
        'Tbl_testTableAdapter1
        '
        Me.Tbl_testTableAdapter1.ClearBeforeFill = True
        '
        'Tbl_testIUltraDropDown
        '
        Me.Tbl_testIUltraDropDown.DataSource = Me.Tbl_testBindingSource1
        Tbl_testIUltraDropDown_DisplayLayout_Band0_Column0.Header.VisiblePosition = 0
        Tbl_testIUltraDropDown_DisplayLayout_Band0_Column1.Header.VisiblePosition = 1
        Tbl_testIUltraDropDown_DisplayLayout_Band0_Column2.Header.VisiblePosition = 2
        Tbl_testIUltraDropDown_DisplayLayout_Band0_Column3.Header.VisiblePosition = 3
        Tbl_testIUltraDropDown_DisplayLayout_Band0_Column4.Header.VisiblePosition = 4
        Tbl_testIUltraDropDown_DisplayLayout_Band0_Column5.Header.VisiblePosition = 5
        Tbl_testIUltraDropDown_DisplayLayout_Band0_Column6.Header.VisiblePosition = 6
        Tbl_testIUltraDropDown_DisplayLayout_Band0_Column7.Header.VisiblePosition = 7
        Tbl_testIUltraDropDown_DisplayLayout_Band0_Column8.Header.VisiblePosition = 8
        Tbl_testIUltraDropDown_DisplayLayout_Band0.Columns.AddRange(New Object() {Tbl_testIUltraDropDown_DisplayLayout_Band0_Column0, Tbl_testIUltraDropDown_DisplayLayout_Band0_Column1, Tbl_testIUltraDropDown_DisplayLayout_Band0_Column2, Tbl_testIUltraDropDown_DisplayLayout_Band0_Column3, Tbl_testIUltraDropDown_DisplayLayout_Band0_Column4, Tbl_testIUltraDropDown_DisplayLayout_Band0_Column5, Tbl_testIUltraDropDown_DisplayLayout_Band0_Column6, Tbl_testIUltraDropDown_DisplayLayout_Band0_Column7, Tbl_testIUltraDropDown_DisplayLayout_Band0_Column8})
        Me.Tbl_testIUltraDropDown.DisplayLayout.BandsSerializer.Add(Tbl_testIUltraDropDown_DisplayLayout_Band0)
        Me.Tbl_testIUltraDropDown.DisplayMember = "ma"
        Me.Tbl_testIUltraDropDown.Location = New System.Drawing.Point(362, 304)
        Me.Tbl_testIUltraDropDown.Name = "Tbl_testIUltraDropDown"
        Me.Tbl_testIUltraDropDown.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.Tbl_testIUltraDropDown.Size = New System.Drawing.Size(300, 220)
        Me.Tbl_testIUltraDropDown.TabIndex = 3
        Me.Tbl_testIUltraDropDown.Text = "IUltraDropDown1"
        Me.Tbl_testIUltraDropDown.ValueMember = "ma"
        Me.Tbl_testIUltraDropDown.Visible = False
        '
        'Tbl_thuIUltraDropDown
        '
        Me.Tbl_thuIUltraDropDown.DataSource = Me.Tbl_thuBindingSource
        Tbl_thuIUltraDropDown_DisplayLayout_Band0_Column0.Header.VisiblePosition = 0
        Tbl_thuIUltraDropDown_DisplayLayout_Band0_Column1.Header.VisiblePosition = 1
        Tbl_thuIUltraDropDown_DisplayLayout_Band0_Column2.Header.VisiblePosition = 2
        Tbl_thuIUltraDropDown_DisplayLayout_Band0_Column3.Header.VisiblePosition = 3
        Tbl_thuIUltraDropDown_DisplayLayout_Band0.Columns.AddRange(New Object() {Tbl_thuIUltraDropDown_DisplayLayout_Band0_Column0, Tbl_thuIUltraDropDown_DisplayLayout_Band0_Column1, Tbl_thuIUltraDropDown_DisplayLayout_Band0_Column2, Tbl_thuIUltraDropDown_DisplayLayout_Band0_Column3})
        Me.Tbl_thuIUltraDropDown.DisplayLayout.BandsSerializer.Add(Tbl_thuIUltraDropDown_DisplayLayout_Band0)
        Me.Tbl_thuIUltraDropDown.DisplayMember = "ma"
        Me.Tbl_thuIUltraDropDown.Location = New System.Drawing.Point(501, 78)
        Me.Tbl_thuIUltraDropDown.Name = "Tbl_thuIUltraDropDown"
        Me.Tbl_thuIUltraDropDown.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.Tbl_thuIUltraDropDown.Size = New System.Drawing.Size(300, 220)
        Me.Tbl_thuIUltraDropDown.TabIndex = 4
        Me.Tbl_thuIUltraDropDown.Text = "IUltraDropDown1"
        Me.Tbl_thuIUltraDropDown.ValueMember = "ma"
        Me.Tbl_thuIUltraDropDown.Visible = False
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "Add new"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "Delete"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Move first"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "Move previous"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "Move next"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "Move last"
        '
        'Tbl_thuBindingNavigatorSaveItem
        '
        Me.Tbl_thuBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Tbl_thuBindingNavigatorSaveItem.Image = CType(resources.GetObject("Tbl_thuBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.Tbl_thuBindingNavigatorSaveItem.Name = "Tbl_thuBindingNavigatorSaveItem"
        Me.Tbl_thuBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.Tbl_thuBindingNavigatorSaveItem.Text = "Save Data"
        '
        'Form22
        '
        Me.ClientSize = New System.Drawing.Size(890, 571)
        Me.Controls.Add(Me.Tbl_thuIUltraDropDown)
        Me.Controls.Add(Me.Tbl_testIUltraDropDown)
        Me.Controls.Add(Me.UltraGridBagLayoutPanel1)
        Me.Controls.Add(Me.Tbl_thuIUltraGrid)
        Me.Controls.Add(Me.Tbl_thuBindingNavigator)
        Me.Name = "Form22"
        CType(Me.Test4DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tbl_thuBindingNavigator.ResumeLayout(False)
        Me.Tbl_thuBindingNavigator.PerformLayout()
        CType(Me.Tbl_thuIUltraGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGridBagLayoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testIUltraDropDown, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents Test4DataSet1 As Grid.test4DataSet
    Friend WithEvents Tbl_thuBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_thuTableAdapter As Grid.test4DataSetTableAdapters.tbl_thuTableAdapter
    Friend WithEvents Tbl_thuBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tbl_thuBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tbl_thuIUltraGrid As Grid.IUltraGrid
    Friend WithEvents UltraGridBagLayoutPanel1 As Infragistics.Win.Misc.UltraGridBagLayoutPanel
    Friend WithEvents Tbl_testBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_testTableAdapter1 As Grid.test4DataSetTableAdapters.tbl_testTableAdapter
    Friend WithEvents Tbl_testIUltraDropDown As Grid.IUltraDropDown
    Friend WithEvents Tbl_thuIUltraDropDown As Grid.IUltraDropDown
End Class
End Namespace
