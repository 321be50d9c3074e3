' Styles an UltraCombo and adds a keyboard-driven search over a DataTable supplied through
' setDataTable. setGiaoDien applies the look and right-aligns numeric and date columns, so it
' belongs after the columns exist. Each KeyDown uses getKeyDown to decide whether the next
' TextChanged runs the M_Ultragrid quick search. Clicking selects all text and opens the list.
Namespace Grid
Public Class IUltraCombo
    Inherits Infragistics.Win.UltraWinGrid.UltraCombo
    ''' <summary>
    ''' Rewritten on every KeyDown; True only when the last key was neither an arrow key nor Enter.
    ''' </summary>
    Dim flagCbo As Boolean = False
    ''' <summary>
    ''' Set only through setDataTable; until then Nothing is passed to the M_Ultragrid helpers.
    ''' </summary>
    Dim dt As DataTable
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub setGiaoDien()
        Me.DisplayLayout.Override.RowAlternateAppearance.BackColor = Color.LightCyan
        Me.DisplayLayout.Override.RowSelectorNumberStyle = Infragistics.Win.UltraWinGrid.RowSelectorNumberStyle.VisibleIndex
        Me.DisplayLayout.Override.RowAlternateAppearance.BackColor = Color.LightCyan

        Me.DisplayLayout.Override.RowSelectorAppearance.ForeColor = Color.Black

        Me.DisplayLayout.Override.RowSelectorWidth = 30
        Me.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.Pink
        ' Widths follow the rows visible at this moment, so this call belongs after the data is
        ' bound.
        Me.DisplayLayout.Bands(0).PerformAutoResizeColumns(False, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.VisibleRows, True)
        Me.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.DisplayLayout.Override.RowSpacingAfter = 0
        Me.DisplayLayout.Override.RowSpacingBefore = 0
        Me.DisplayLayout.Override.RowSizingAutoMaxLines = 1
        Me.DisplayLayout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Me.DisplayLayout.Override.RowAppearance.BorderColor = Color.Gray
        Me.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        Me.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        Me.DisplayLayout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Me.setFormatUltraGrid(Me)
        Me.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
    End Sub
    Public Sub setGiaoDien_An_ColumnHeader()
        Call setGiaoDien()
        Me.DisplayLayout.Bands(0).ColHeadersVisible = False
    End Sub
    Private Sub setFormatUltraGrid(ByVal cbo As Infragistics.Win.UltraWinGrid.UltraCombo)
        ' Only columns present now are checked; an Int32 or DateTime column is right-aligned,
        ' while a String column keeps its default alignment.
        For i As Integer = 0 To cbo.Rows.Band.Columns.Count - 1
            Dim sDataType As String = cbo.Rows.Band.Columns(i).DataType.ToString
            If sDataType = "System.DateTime" Or sDataType = "System.Double" _
            Or sDataType = "System.Decimal" Or sDataType = "System.Int16" _
            Or sDataType = "System.Int32" Or sDataType = "System.Int64" Then
                cbo.Rows.Band.Columns(i).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If
        Next
    End Sub
    Private Sub IUltraCombo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Call Me.setCboClick(sender, e, Me)
    End Sub
    Private Sub IUltraCombo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        flagCbo = Me.getKeyDown(e, sender)
    End Sub
    Private Sub IUltraCombo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        ' After Up, Down or Enter the flag is False, so the text change that follows does not run
        ' the search.
        If flagCbo Then
            Call M_Ultragrid.setComboTimKiemNhanh(Me.dt, Me)
            ' Puts the caret after the last character so typing continues at the end, e.g. text
            ' "abc" gives SelectionStart 3.
            Me.Textbox.SelectionStart = Me.Text.Length
        End If
    End Sub
    Private Sub setCboClick(ByVal sender As Object, ByVal e As System.EventArgs, ByVal cbo As Infragistics.Win.UltraWinGrid.UltraCombo)
        With cbo
            ' Selecting the whole text means the next keystroke replaces it.
            .Textbox.SelectionStart = 0
            .Textbox.SelectionLength = Len(.Text)
            .Focus()
            If Not cbo.IsDroppedDown Then
                ToggleDropdown()
            End If
        End With
    End Sub
    Private Function getKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal cboToggleDropDown As Infragistics.Win.UltraWinGrid.UltraCombo) As Boolean
        ' Arrow keys only open the list and return False, so moving through rows does not start a
        ' search.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If Not cboToggleDropDown.IsDroppedDown Then
                cboToggleDropDown.ToggleDropdown()
            End If
            Return False
        ElseIf e.KeyCode <> Keys.Enter Then
            If Not cboToggleDropDown.IsDroppedDown Then
                cboToggleDropDown.ToggleDropdown()
            End If
            Return True
        ElseIf e.KeyCode = Keys.Enter Then
            ' If the text is not found in dt under ValueMember, the list closes and False is
            ' returned; when it is found, the function reaches its end and returns False by
            ' default.
            If Not M_Ultragrid.getKiemTraItemTrongDatatable(Me.dt, cboToggleDropDown.Text, cboToggleDropDown.ValueMember) Then
                Call cboToggleDropDown.PerformAction(Infragistics.Win.UltraWinGrid.UltraComboAction.CloseDropDown)
                Return False
            Else
            End If
        Else
        End If
    End Function

    Public Sub setDataTable(ByVal dt As DataTable)
        Me.dt = dt
    End Sub
End Class
End Namespace
