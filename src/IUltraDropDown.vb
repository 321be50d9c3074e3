' Gives an UltraDropDown the same look as the combo: alternating light cyan rows, numbered row
' selectors, pink selection, bold centred headers, multi-column sorting on header click and
' right-aligned numeric and date columns. setGiaoDien_An_ColumnHeader applies this style and then
' hides the headers of the first band.
Namespace Grid
Public Class IUltraDropDown
    Inherits Infragistics.Win.UltraWinGrid.UltraDropDown

    ''' <summary>
    ''' Adds nothing to the base painting; all styling comes from setGiaoDien.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

    End Sub
    Public Sub setGiaoDien()
        Me.DisplayLayout.Override.RowSelectorNumberStyle = Infragistics.Win.UltraWinGrid.RowSelectorNumberStyle.VisibleIndex
        Me.DisplayLayout.Override.RowAlternateAppearance.BackColor = Color.LightCyan

        Me.DisplayLayout.Override.RowSelectorAppearance.ForeColor = Color.Black

        Me.DisplayLayout.Override.RowSelectorWidth = 30
        Me.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.Pink

        Me.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        ' Widths follow the rows visible at call time, so the style belongs after binding.
        Me.DisplayLayout.Bands(0).PerformAutoResizeColumns(False, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.VisibleRows, True)
        Me.DisplayLayout.Override.RowSpacingAfter = 0
        Me.DisplayLayout.Override.RowSpacingBefore = 0
        Me.DisplayLayout.Override.RowSizingAutoMaxLines = 1
        Me.DisplayLayout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Me.DisplayLayout.Override.RowAppearance.BorderColor = Color.Gray
        Me.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        Me.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        Me.DisplayLayout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        setFormatUltraGrid(Me)

    End Sub
    Public Sub setGiaoDien_An_ColumnHeader()
        Call setGiaoDien()
        ' Runs after setGiaoDien so the full style is in place before the headers of band 0 are
        ' hidden.
        Me.DisplayLayout.Bands(0).ColHeadersVisible = False
    End Sub
    Private Sub setFormatUltraGrid(ByVal udd As Infragistics.Win.UltraWinGrid.UltraDropDown)
        ' Only columns present at this call are checked; a Decimal column becomes right-aligned,
        ' while String or Boolean columns keep the default alignment.
        For i As Integer = 0 To udd.Rows.Band.Columns.Count - 1
            Dim sDataType As String = udd.Rows.Band.Columns(i).DataType.ToString
            If sDataType = "System.DateTime" Or sDataType = "System.Double" _
            Or sDataType = "System.Decimal" Or sDataType = "System.Int16" _
            Or sDataType = "System.Int32" Or sDataType = "System.Int64" Then
                udd.Rows.Band.Columns(i).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If
        Next
    End Sub
End Class
End Namespace
