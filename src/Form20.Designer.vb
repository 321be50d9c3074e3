Namespace Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form20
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Band As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 1")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 2")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 3")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 4")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 5")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 6")
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 1")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 2")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 3")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 4")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 5")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 6")
        Me.IUltraDropDown1 = New IUltraDropDown
        Me.Tbl_thuTableAdapter = New Grid.test4DataSetTableAdapters.tbl_thuTableAdapter
        Me.Tbl_thuBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Test4DataSet = New Grid.test4DataSet
        Me.Tbl_testBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tbl_testTableAdapter = New Grid.test4DataSetTableAdapters.tbl_testTableAdapter
        Me.Button1 = New System.Windows.Forms.Button
        Me.IUltraGrid1 = New IUltraGrid
        Me.UltraDataSource2 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        CType(Me.IUltraDropDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_thuBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Test4DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tbl_testBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IUltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IUltraDropDown1
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.IUltraDropDown1.DisplayLayout.Appearance = Appearance1
        Me.IUltraDropDown1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.IUltraDropDown1.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.False
        Appearance4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.IUltraDropDown1.DisplayLayout.GroupByBox.Appearance = Appearance4
        Appearance10.ForeColor = System.Drawing.SystemColors.GrayText
        Me.IUltraDropDown1.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance10
        Me.IUltraDropDown1.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance11.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance11.BackColor2 = System.Drawing.SystemColors.Control
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance11.ForeColor = System.Drawing.SystemColors.GrayText
        Me.IUltraDropDown1.DisplayLayout.GroupByBox.PromptAppearance = Appearance11
        Me.IUltraDropDown1.DisplayLayout.MaxColScrollRegions = 1
        Me.IUltraDropDown1.DisplayLayout.MaxRowScrollRegions = 1
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Appearance6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IUltraDropDown1.DisplayLayout.Override.ActiveCellAppearance = Appearance6
        Appearance3.BackColor = System.Drawing.SystemColors.Highlight
        Appearance3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.IUltraDropDown1.DisplayLayout.Override.ActiveRowAppearance = Appearance3
        Me.IUltraDropDown1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.IUltraDropDown1.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance2.BackColor = System.Drawing.SystemColors.Window
        Me.IUltraDropDown1.DisplayLayout.Override.CardAreaAppearance = Appearance2
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.IUltraDropDown1.DisplayLayout.Override.CellAppearance = Appearance8
        Me.IUltraDropDown1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.IUltraDropDown1.DisplayLayout.Override.CellPadding = 0
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.IUltraDropDown1.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance5.TextHAlignAsString = "Left"
        Me.IUltraDropDown1.DisplayLayout.Override.HeaderAppearance = Appearance5
        Me.IUltraDropDown1.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.IUltraDropDown1.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Appearance7.BorderColor = System.Drawing.Color.Silver
        Me.IUltraDropDown1.DisplayLayout.Override.RowAppearance = Appearance7
        Me.IUltraDropDown1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.IUltraDropDown1.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.IUltraDropDown1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.IUltraDropDown1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.IUltraDropDown1.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.IUltraDropDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IUltraDropDown1.Location = New System.Drawing.Point(24, 12)
        Me.IUltraDropDown1.Name = "IUltraDropDown1"
        Me.IUltraDropDown1.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.IUltraDropDown1.Size = New System.Drawing.Size(309, 259)
        Me.IUltraDropDown1.TabIndex = 0
        Me.IUltraDropDown1.Text = "IUltraDropDown1"
        Me.IUltraDropDown1.Visible = False
        '
        'Tbl_thuTableAdapter
        '
        Me.Tbl_thuTableAdapter.ClearBeforeFill = True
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
        'Tbl_testBindingSource
        '
        Me.Tbl_testBindingSource.DataMember = "tbl_test"
        Me.Tbl_testBindingSource.DataSource = Me.Test4DataSet
        '
        'Tbl_testTableAdapter
        '
        Me.Tbl_testTableAdapter.ClearBeforeFill = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 278)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'IUltraGrid1
        '
        Me.IUltraGrid1.DataSource = Me.UltraDataSource2
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn7.Header.VisiblePosition = 6
        Band.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7})
        Me.IUltraGrid1.DisplayLayout.BandsSerializer.Add(Band)
        Me.IUltraGrid1.Location = New System.Drawing.Point(364, 12)
        Me.IUltraGrid1.Name = "IUltraGrid1"
        Me.IUltraGrid1.Size = New System.Drawing.Size(477, 259)
        Me.IUltraGrid1.TabIndex = 2
        Me.IUltraGrid1.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'UltraDataSource2
        '
        Me.UltraDataSource2.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5, UltraDataColumn6, UltraDataColumn7})
        '
        'Form20
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(878, 312)
        Me.Controls.Add(Me.IUltraGrid1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.IUltraDropDown1)
        Me.Name = "Form20"
        Me.Text = "Form20"
        CType(Me.IUltraDropDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_thuBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Test4DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbl_testBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IUltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IUltraDropDown1 As IUltraDropDown
    Friend WithEvents Tbl_thuTableAdapter As Grid.test4DataSetTableAdapters.tbl_thuTableAdapter
    Friend WithEvents Tbl_thuBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Test4DataSet As Grid.test4DataSet
    Friend WithEvents Tbl_testBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Tbl_testTableAdapter As Grid.test4DataSetTableAdapters.tbl_testTableAdapter
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents IUltraGrid1 As IUltraGrid
    Friend WithEvents UltraDataSource2 As Infragistics.Win.UltraWinDataSource.UltraDataSource
End Class
End Namespace
