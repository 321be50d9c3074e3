' Helpers for Infragistics UltraGrid, UltraCombo and UltraDropDown controls that forms call from
' their own event handlers, passing in the event args and the control. The keyboard helpers decide
' where the cursor goes on Enter and whether a dropdown opens. The search helpers turn typed text
' into a DataView RowFilter, with getViewSQL building the type-aware expression, and rebind the
' control's DataSource to that view. The validation helpers compare grid cells with the DataTable
' column schema, then set DataRow errors or cancel leaving a cell. Lists of ObjUtils entries tell
' the click, change, activate and deactivate helpers which grid column belongs to which
' UltraDropDown and DataTable. The InitializeRow and AfterRowInsert helpers share the module-level
' fields below, and each call overwrites them.
Namespace Grid
Module M_Ultragrid

    ''' <summary>
    ''' Row-level message built up across the column loop of each setUltragrid_InitializeRow call.
    ''' It is reset to empty at the start of each call and copied to DataRow.RowError at the end, so
    ''' it stays empty unless some column failed.
    ''' </summary>
    Private rowError As String = ""
    ''' <summary>
    ''' Message passed to SetColumnError for the column being checked. Assigning the empty value
    ''' clears that column's error. It only has meaning within one loop iteration.
    ''' </summary>
    Private cellError As String = ""
    ''' <summary>
    ''' Column name of the current loop iteration, shared by the InitializeRow overloads and
    ''' setUltraGrid_AfterRowInsert. The BeforeCellDeactivate overloads declare a local with the
    ''' same name, which hides this field.
    ''' </summary>
    Private stencot As String = ""

    ''' <summary>
    ''' Replaces the grid library's built-in resource strings through its ResourceCustomizer, so
    ''' grids show these captions and prompts instead of the defaults. Call it before any grid
    ''' raises a data-error, delete or summary dialog.
    ''' </summary>
    Sub setTuyBienUltraGrid()
        ' The customizer comes from the UltraWinGrid Resources class rather than from a grid
        ' instance, so these strings apply to every grid, not to one.
        Dim rescust As Infragistics.Shared.ResourceCustomizer = Infragistics.Win.UltraWinGrid.Resources.Customizer
        rescust.SetCustomizedString("DataErrorMessageTitle", "Lỗi nhập liệu !")
        ' Data-error and delete-confirmation texts. This key is set again further down, and the
        ' later call replaces this value.
        rescust.SetCustomizedString("DeleteRowsMessageTitle", "Xóa dữ liệu !")
        rescust.SetCustomizedString("DataErrorCellUpdateUnableToUpdateValue", "Bạn đã nhập sai dữ liệu !")
        rescust.SetCustomizedString("DeleteSingleRowPrompt", "Bạn có muốn xóa dòng này không ?")
        rescust.SetCustomizedString("DeleteMultipleRowsPrompt", "Bạn có muốn xóa nhiều dòng dữ liệu  đã chọn này không ? Cẩn thận nhé ! ")
        rescust.SetCustomizedString("DataErrorCellUpdateUnableToConvert", "Không thể chuyển đổi từ chuỗi sang số !")
        rescust.SetCustomizedString("DataErrorRowUpdateUnableToUpdateRow", "không thể cập nhật dòng dữ liệu vừa thao tác - có thể dữ liệu bị trùng !!!")

        ' Captions for the summary dialog and the summary-type names; the Dialog and Type keys get
        ' the same text.
        rescust.SetCustomizedString("SummaryDialogCount", "Số dòng dữ liệu")
        rescust.SetCustomizedString("SummaryDialogSum", "Tổng")
        rescust.SetCustomizedString("SummaryDialogAverage", "Trung bình")
        rescust.SetCustomizedString("SummaryDialogMaximum", "Lớn nhất")
        rescust.SetCustomizedString("SummaryDialogMinimum", "Nhỏ nhất")
        rescust.SetCustomizedString("SummaryTypeCount", "Số dòng dữ liệu")
        rescust.SetCustomizedString("SummaryTypeSum", "Tổng")
        rescust.SetCustomizedString("SummaryTypeAverage", "Trung bình")
        rescust.SetCustomizedString("SummaryTypeMaximum", "Lớn nhất")
        rescust.SetCustomizedString("SummaryTypeMinimum", "Nhỏ nhất")
        rescust.SetCustomizedString("FilterClearButtonToolTip_RowSelector", "Click vào đây để xóa hết các giá trị tìm kiếm trên tất cả các ô ")
        rescust.SetCustomizedString("DeleteSingleRowMessageTitle", "Xóa một dòng")
        ' Second assignment to DeleteRowsMessageTitle. For any key, the text shown is the one from
        ' the last SetCustomizedString call.
        rescust.SetCustomizedString("DeleteRowsMessageTitle", "Xóa nhiều dòng")
    End Sub

    ''' <summary>
    ''' Selects the whole text of an UltraCombo and gives it focus, so that typing replaces the old
    ''' value. The sender and e arguments are not read.
    ''' </summary>
    Public Sub setComboClick(ByVal sender As System.Object, ByVal e As System.EventArgs, ByVal cbo As Infragistics.Win.UltraWinGrid.UltraCombo)
        With cbo
            .Textbox.SelectionStart = 0
            ' Len of the combo text, starting from position 0, selects everything. For empty text
            ' the selection length is 0.
            .Textbox.SelectionLength = Len(.Text)
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Deletes the grid's active row only when it is an empty row, returning True on success and
    ''' False if Delete throws. When the active row is not empty, the Else branch does nothing and
    ''' the function ends without a Return, which yields False, the Boolean default. An active row
    ''' must exist, because ActiveRow is dereferenced directly.
    ''' </summary>
    Public Function getXoaDongTrong(ByVal ultragrid As Infragistics.Win.UltraWinGrid.UltraGrid) As Boolean
        Dim ex As Exception
        If ultragrid.ActiveRow.IsEmptyRow = True Then
            Try
                ' Any exception raised by Delete is turned into a False result instead of
                ' propagating.
                ultragrid.ActiveRow.Delete()
                Return True
            Catch ex
                Return False
            End Try
        Else

        End If
    End Function
#Region "Các phím nóng thao tác trong Ultragrid"

    'lập độc lập -- làm out datagridview
    Public Sub setGridKeypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs, ByVal ultragrid As Infragistics.Win.UltraWinGrid.UltraGrid)
        ' When a printable key is pressed on an active cell that is not being edited, this starts
        ' editing so the keystroke replaces the cell content. sender must be the UltraGrid whose
        ' KeyPress fired; otherwise grid and cell stay Nothing and nothing happens. Any exception
        ' is shown in a message box rather than propagated.
        Try
            Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid
            Dim cell As Infragistics.Win.UltraWinGrid.UltraGridCell

            ' sender decides which grid receives the actions. The ultragrid argument is only used
            ' later to read the editor.
            If TypeOf sender Is Infragistics.Win.UltraWinGrid.UltraGrid Then
                grid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
            End If
            If Not grid Is Nothing Then
                cell = grid.ActiveCell
            End If

            ' Acts only when a cell is active, editable and not already editing. Keys typed while
            ' a cell is editing go to the editor untouched.
            If Not cell Is Nothing AndAlso Not cell.IsInEditMode AndAlso cell.CanEnterEditMode Then
                ' Printable characters enter edit mode and overwrite the value. Control characters
                ' such as Backspace only enter edit mode.
                If Not Char.IsControl(e.KeyChar) Then
                    ' enter edit mode
                    grid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

                    ' and, if the same cell is still active and in edit mode...
                    If (grid.ActiveCell Is cell) AndAlso cell.IsInEditMode Then
                        ' selet the text in the editor
                        Dim editor As Infragistics.Win.EmbeddableEditorBase = ultragrid.ActiveCell.EditorResolved
                        ' Editors that cannot select text only get edit mode. e.Handled stays
                        ' False, so the grid's normal handling still receives the character.
                        If editor.SupportsSelectableText Then
                            ' Selecting from 0 to TextLength covers the whole current value, so
                            ' the next assignment to SelectedText replaces all of it. Example:
                            ' cell text "123" and key '4' replace characters 0..3 with "4".
                            editor.SelectionStart = 0
                            editor.SelectionLength = editor.TextLength

                            ' if this is a masked editor, clear the text
                            If TypeOf editor Is Infragistics.Win.EditorWithMask Then
                                ' For a masked editor the text is cleared but the key is not
                                ' marked handled, so the editor still receives the character and
                                ' applies its mask to it.
                                editor.SelectedText = String.Empty
                            Else
                                ' Other editors get the typed character written in directly.
                                ' Setting e.Handled = True stops the same key press from being
                                ' inserted a second time.
                                editor.SelectedText = New String(e.KeyChar, 1)
                                e.Handled = True
                            End If
                        End If
                    End If
                Else
                    ' Control characters only open the editor; they change neither its content nor
                    ' e.Handled.
                    grid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                End If
            End If
        Catch ex As Exception
            ' The error text is shown to the user, and the key press continues with whatever
            ' Handled value was already set.
            MessageBox.Show("UltraGrid_keyPress event error : " & ex.Message)
        End Try
    End Sub
    ' nhấn enter -> bước kế tiếp
    Public Function getGridKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal ultrawingrid As Infragistics.Win.UltraWinGrid.UltraGrid) As Boolean
        ' Enter commits the cell being edited, moves to the cell above and marks the key handled,
        ' so the grid does not also run its own Enter action. This overload leaves e.Handled
        ' untouched for other keys.
        If e.KeyCode = Keys.Enter Then
            Try
                ' ExitEditMode must come first so the edited value is committed before the active
                ' cell changes. AboveCell then moves one row up in the same column.
                ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                e.Handled = True
            Catch ex As Exception
                ' If either action throws, the key is left unhandled so the grid's default
                ' processing runs.
                e.Handled = False
            End Try

        End If
        ' The return value only reports the key: False for Up and Down, True for everything else,
        ' Enter included. Acting on it is left to the caller.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then

            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Same Enter behaviour as the two-argument overload, except that any other key is explicitly
    ''' marked unhandled. The sender, utg and sCell arguments are not read.
    ''' </summary>
    Public Function getGridKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs, ByVal ultrawingrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal utg As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal sCell As String) As Boolean

        If e.KeyCode = Keys.Enter Then
            Try
                ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)

                ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                e.Handled = True

            Catch ex As Exception
                e.Handled = False
            End Try
        Else
            e.Handled = False
        End If
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Enter commits the edit. If the active cell is in column sCellNameDropDown, the cell goes
    ''' straight back into edit mode and the cursor stays there; otherwise the cursor moves up one
    ''' row. The active row must exist and contain that column key, or the lookup throws and the
    ''' message box shows the error with Handled unchanged.
    ''' </summary>
    Public Function getGridKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal ultrawingrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal sCellNameDropDown As String) As Boolean
        If e.KeyCode = Keys.Enter Then
            Try
                ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                ' IsActiveCell is tested after ExitEditMode, so it refers to the cell the user
                ' just pressed Enter in.
                If ultrawingrid.ActiveRow.Cells(sCellNameDropDown).IsActiveCell Then
                    ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    e.Handled = True
                Else
                    ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                    e.Handled = True
                End If
            Catch ex As Exception
                MessageBox.Show("keydown1" & ex.Message)
            End Try
        Else
            e.Handled = False
        End If

        ' As in the other overloads, only Up and Down return False.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Return False
        Else
            Return True
        End If
    End Function
    ' neu co 1 uldd
    Public Function getGridKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs, ByVal ultrawingrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal sCellNameNotDropDown1 As String, ByVal sCellNameNotDropDown2 As String) As Boolean
        If e.KeyCode = Keys.Enter Then
            ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
            Try
                ' Or evaluates both lookups, so both column keys must exist in the active row. If
                ' either is missing, Cells throws and the Catch reports it.
                If ultrawingrid.ActiveRow.Cells(sCellNameNotDropDown1).IsActiveCell Or ultrawingrid.ActiveRow.Cells(sCellNameNotDropDown2).IsActiveCell Then
                    ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    e.Handled = True
                Else
                    ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                    e.Handled = True
                End If
            Catch ex As Exception
                MessageBox.Show("keydown12" & ex.Message)
            End Try
        Else
            e.Handled = False
        End If

        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Three-column version of the same rule. All three Cells lookups always run, so every named
    ''' column must exist in the row.
    ''' </summary>
    Public Function getGridKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal ultrawingrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal sCellNameNotDropDown1 As String, ByVal sCellNameNotDropDown2 As String, ByVal sCellNameNotDropDown3 As String) As Boolean
        If e.KeyCode = Keys.Enter Then
            ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
            Try
                If ultrawingrid.ActiveRow.Cells(sCellNameNotDropDown1).IsActiveCell Or ultrawingrid.ActiveRow.Cells(sCellNameNotDropDown2).IsActiveCell Or ultrawingrid.ActiveRow.Cells(sCellNameNotDropDown3).IsActiveCell Then
                    ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    e.Handled = True
                Else
                    ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                    e.Handled = True
                End If
            Catch ex As Exception
                MessageBox.Show("keydown123" & ex.Message)
            End Try
        Else
            e.Handled = False
        End If

        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' List-driven version: when the active cell's column key is in lst, the cursor stays and
    ''' editing restarts; other columns move the cursor up. ArrayList.Contains needs an exact, equal
    ''' key. Non-Enter keys leave e.Handled as it was.
    ''' </summary>
    Public Function getGridKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal ultrawingrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal lst As ArrayList) As Boolean
        If e.KeyCode = Keys.Enter Then
            ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
            Try
                ' The key is read after ExitEditMode. With no active cell, ActiveCell is Nothing,
                ' the Column access throws and the error is shown.
                If lst.Contains(ultrawingrid.ActiveCell.Column.Key) Then
                    ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    e.Handled = True
                Else
                    ultrawingrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                    e.Handled = True
                End If
            Catch ex As Exception
                MessageBox.Show("keydown list" & ex.Message)
            End Try
        Else

        End If

        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Return False
        Else
            Return True
        End If
    End Function
    '-----------------------------------Các phím nóng trên cbo Ultra thao tác nhanh-------------------------
    Public Function getComboKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal cboToggleDropDown As Infragistics.Win.UltraWinGrid.UltraCombo, ByVal dt As DataTable) As Boolean
        ' Up and Down open the list if it is closed and return False; the key is not marked
        ' handled.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If Not cboToggleDropDown.IsDroppedDown Then cboToggleDropDown.ToggleDropdown()
            Return False
        ElseIf e.KeyCode = Keys.Enter Then
            ' On Enter, the typed text is checked against dt's ValueMember column with a
            ' case-insensitive exact match. For unknown text, edit mode is left and False is
            ' returned. For known text, control falls to the bottom, where the Enter branch is
            ' empty, so the function also ends with the default False; the only difference is that
            ' ExitEditMode is skipped.
            If Not getKiemTraItemTrongDatatable(dt, cboToggleDropDown.Text, cboToggleDropDown.ValueMember) Then
                cboToggleDropDown.PerformAction(Infragistics.Win.UltraWinGrid.UltraComboAction.ExitEditMode)
                Return False
            End If
        End If
        ' Every other key opens the list if needed and returns True. Example: typing a letter
        ' shows the dropdown while the user types.
        If e.KeyCode <> Keys.Enter Then
            If Not cboToggleDropDown.IsDroppedDown Then cboToggleDropDown.ToggleDropdown()
            Return True
        Else

        End If
    End Function

    ' neu phim chọn là up hoac down thì mở dropdown và trả về false khi đó datasource k thay đổi
    Public Function getComboKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal cboToggleDropDown As Infragistics.Win.UltraWinGrid.UltraCombo) As Boolean
        ' Without a table there is no lookup: Enter always leaves edit mode, then reaches the
        ' empty Else and returns the default False.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If Not cboToggleDropDown.IsDroppedDown Then cboToggleDropDown.ToggleDropdown()
            Return False
        ElseIf e.KeyCode = Keys.Enter Then
            cboToggleDropDown.PerformAction(Infragistics.Win.UltraWinGrid.UltraComboAction.ExitEditMode)
        End If

        ' Keys other than Enter open the list and return True; Up and Down have already returned
        ' above.
        If e.KeyCode <> Keys.Enter Then
            If Not cboToggleDropDown.IsDroppedDown Then cboToggleDropDown.ToggleDropdown()
            Return True
        Else

        End If
    End Function


#End Region


    '--- code them. thêm 1 cột tìm kiếm

    Public Function setComboTimKiemNhanh(ByVal data As DataTable, ByVal colValueSearch01 As String, ByVal colValueSearch02 As String, ByVal cbo As Infragistics.Win.UltraWinGrid.UltraCombo) As Boolean
        ' Filters data to the rows where either column contains the combo's trimmed text, then
        ' binds the combo to that view. Returns False when exactly one row matched (that row is
        ' also selected) or when building the filter throws. Returns True for zero or several
        ' matches.
        Try
            Dim dv As New DataView(data)
            ' Single quotes in the text are doubled so the RowFilter literal stays intact.
            ' Example: text " O'Neil " with columns A and B gives A like '%O''Neil%' or B like
            ' '%O''Neil%'. Column names are inserted as given, so they must be valid RowFilter
            ' identifiers.
            dv.RowFilter = colValueSearch01 & " like '%" & Replace(cbo.Text.Trim(), "'", "''") & "%' or " & colValueSearch02 & " like '%" & Replace(cbo.Text.Trim(), "'", "''") & "%'"
            cbo.DataSource = dv
            ' The filtered view is already bound here, so with one match Rows(0) is that match,
            ' and selecting it completes the choice.
            If dv.Count = 1 Then
                cbo.SelectedRow = cbo.Rows(0)
                Return False
            Else
                cbo.DataSource = dv
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prefix search over two columns: LIKE 'text%' matches values that start with the typed text.
    ''' One match sets cbo.Value from the matching row and leaves the DataSource as it was. Zero or
    ''' several matches rebind the combo to the filtered view, so zero matches show an empty list.
    ''' </summary>
    Public Sub quickSearchZendenor(ByVal data As DataTable, ByVal colValueSearch01 As String, ByVal colValueSearch02 As String, ByVal cbo As Infragistics.Win.UltraWinGrid.UltraCombo)
        Try
            Dim dv As New DataView(data)
            dv.RowFilter = colValueSearch01 & " like '" & Replace(cbo.Text.Trim, "'", "''") & "%' or " & colValueSearch02 & " like '" & Replace(cbo.Text.Trim(), "'", "''") & "%'"
            If dv.Count = 1 Then
                ' Item(0) is the table's first column, not either search column. The first column
                ' must therefore hold the values the combo's Value expects.
                cbo.Value = dv(0).Item(0).ToString
            Else
                cbo.DataSource = dv
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Three-column contains search. The parameters arrive as 01, 03, 02, but the filter ORs all
    ''' three, so their order does not change the result. The view is always bound, even when it is
    ''' empty.
    ''' </summary>
    Public Sub setComboTimKiemNhanh(ByVal data As DataTable, ByVal colValueSearch01 As String, ByVal colValueSearch03 As String, ByVal colValueSearch02 As String, ByVal cbo As Infragistics.Win.UltraWinGrid.UltraCombo)
        Try
            Dim dv As New DataView(data)
            dv.RowFilter = colValueSearch01 & " like '%" & Replace(cbo.Text.Trim(), "'", "''") & "%' or " & colValueSearch02 & " like '%" & Replace(cbo.Text.Trim(), "'", "''") & "%' or " & colValueSearch03 & " like '%" & Replace(cbo.Text.Trim(), "'", "''") & "%'"
            cbo.DataSource = dv
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' UltraDropDown variant: the search text comes from the dropdown's own active row, column
    ''' tencot_ultradropdown, not from the grid, and it is not trimmed. A missing active row or a
    ''' Nothing value throws; the message box reports it and the DataSource is left unchanged.
    ''' </summary>
    Public Sub setComboTimKiemNhanh(ByVal data As DataTable, ByVal tencot_dulieu1 As String, ByVal tencot_dulieu2 As String, ByVal udd As Infragistics.Win.UltraWinGrid.UltraDropDown, ByVal tencot_ultradropdown As String)
        Try
            Dim dv As New DataView(data)
            dv.RowFilter = tencot_dulieu1 & " like '%" & Replace(udd.ActiveRow.Cells(tencot_ultradropdown).Value.ToString, "'", "''") & "%' or " & tencot_dulieu2 & " like '%" & Replace(udd.ActiveRow.Cells(tencot_ultradropdown).Value.ToString, "'", "''") & "%'"
            udd.DataSource = dv
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the two-column dropdown search, with a third column ORed in.
    ''' </summary>
    Public Sub setComboTimKiemNhanh(ByVal data As DataTable, ByVal tencot_dulieu1 As String, ByVal tencot_dulieu2 As String, ByVal tencot_dulieu3 As String, ByVal udd As Infragistics.Win.UltraWinGrid.UltraDropDown, ByVal tencot_ultradropdown As String)
        Try
            Dim dv As New DataView(data)
            dv.RowFilter = tencot_dulieu1 & " like '%" & Replace(udd.ActiveRow.Cells(tencot_ultradropdown).Value.ToString, "'", "''") & "%' or " & tencot_dulieu2 & " like '%" & Replace(udd.ActiveRow.Cells(tencot_ultradropdown).Value.ToString, "'", "''") & "%' or " & tencot_dulieu3 & " like '%" & Replace(udd.ActiveRow.Cells(tencot_ultradropdown).Value.ToString, "'", "''") & "%'"
            udd.DataSource = dv
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a RowFilter expression that matches svalue against every column whose type is handled
    ''' below. Terms are joined with "or", and the result always ends in a trailing " or " that
    ''' callers strip. Columns of other types, such as Boolean, add nothing, and if no column
    ''' qualifies the result is empty.
    ''' </summary>
    Private Function getViewSQL(ByVal dt As DataTable, ByVal svalue As String) As String
        Dim sSQL As String = ""
        ' Example: columns Name (String) and Qty (Int32) with svalue "12" give "Name like '%12%'
        ' or Qty = 12 or ". With svalue "ab", the Qty term becomes CONVERT(Qty, System.String)
        ' LIKE '%ab%'. That term matches nothing but keeps the expression valid.
        For index As Integer = 0 To dt.Columns.Count - 1
            Try
                ' Date columns: a value that parses as a date becomes an equality against a
                ' yyyy-MM-dd literal. That literal means midnight, so only values without a time
                ' part match. Any other value converts the column to text and searches it with
                ' LIKE.
                If dt.Columns(index).DataType.ToString = "System.DateTime" Or dt.Columns(index).DataType.ToString = "System.Date" Then
                    If IsDate(svalue) Then
                        sSQL = sSQL & dt.Columns(index).ColumnName & " = " & "'" & Format(CDate(svalue), "yyyy-MM-dd") & "' or "
                    Else
                        sSQL = sSQL & "CONVERT(" & dt.Columns(index).ColumnName & ", System.String) LIKE '%" & Replace(svalue, "'", "''") & "%' or "
                    End If
                End If
                If dt.Columns(index).DataType.ToString = "System.Double" Or dt.Columns(index).DataType.ToString = "System.Decimal" Or _
                dt.Columns(index).DataType.ToString = "System.Int16" Or dt.Columns(index).DataType.ToString = "System.Int32" Or _
                dt.Columns(index).DataType.ToString = "System.Int64" Then
                    ' Numeric columns: a numeric svalue is inserted unquoted as the right-hand
                    ' side, e.g. Qty = 12. Anything else is matched as text through CONVERT.
                    If IsNumeric(svalue) Then
                        sSQL = sSQL & dt.Columns(index).ColumnName & " = " & svalue & " or "
                    Else
                        sSQL = sSQL & "CONVERT(" & dt.Columns(index).ColumnName & ", System.String) LIKE '%" & Replace(svalue, "'", "''") & "%' or "
                    End If
                End If
                ' String columns always use a contains match, with quotes doubled.
                If dt.Columns(index).DataType.ToString = "System.String" Then
                    sSQL = sSQL & dt.Columns(index).ColumnName & " like '%" & Replace(svalue, "'", "''") & "%' or "
                End If
            Catch ex As Exception
                ' A failure shows its message and stops the loop, returning whatever terms were
                ' built so far.
                MessageBox.Show(ex.Message)
                Exit For
            End Try
        Next
        Return sSQL
    End Function
    ''' <summary>
    ''' Filters data across all searchable columns by the combo text and rebinds the combo to the
    ''' view. If RowFilter rejects the expression, the expression itself is shown so the failing
    ''' filter can be read, and the DataSource is left unchanged.
    ''' </summary>
    Public Sub setComboTimKiemNhanh(ByVal data As DataTable, ByVal cbo As Infragistics.Win.UltraWinGrid.UltraCombo)
        Dim str As String
        Try
            Dim dv As New DataView(data)
            str = getViewSQL(data, cbo.Text).Trim()
            ' Trim first removes the space after the last "or", so EndsWith can see it; cutting 2
            ' characters then drops that "or". An expression with no terms stays empty, and
            ' DataView applies no filter for it, so all rows are bound.
            If str.EndsWith("or") Then
                str = str.Substring(0, str.Length - 2)
            End If
            dv.RowFilter = str
            If dv Is Nothing Then
                Exit Sub
            Else
                cbo.DataSource = dv
            End If

        Catch ex As Exception
            MessageBox.Show(str)
        End Try
    End Sub

    ''' <summary>
    ''' Same search as above for an UltraDropDown, with the search text passed in.
    ''' setUltraGridCellChange calls it with the grid cell's text.
    ''' </summary>
    Public Sub setUltraDropDownTimKiemNhanh(ByVal data As DataTable, ByVal udd As Infragistics.Win.UltraWinGrid.UltraDropDown, ByVal sText As String)
        Dim str As String
        Try
            Dim dv As New DataView(data)
            str = getViewSQL(data, sText).Trim
            If str.EndsWith("or") Then
                str = str.Substring(0, str.Length - 2)
            End If
            dv.RowFilter = str
            If dv Is Nothing Then
                Exit Sub
            Else
                udd.DataSource = dv
            End If

        Catch ex As Exception
            MessageBox.Show(str)
        End Try
    End Sub

    ''' <summary>
    ''' UltraCombo version that takes the search text as an argument instead of reading cbo.Text.
    ''' </summary>
    Public Sub setUltraComboTimKiemNhanh(ByVal data As DataTable, ByVal cbo As Infragistics.Win.UltraWinGrid.UltraCombo, ByVal sText As String)
        Dim str As String
        Try
            Dim dv As New DataView(data)
            str = getViewSQL(data, sText).Trim
            If str.EndsWith("or") Then
                str = str.Substring(0, str.Length - 2)
            End If
            dv.RowFilter = str
            If dv Is Nothing Then
                Exit Sub
            Else
                cbo.DataSource = dv
            End If

        Catch ex As Exception
            MessageBox.Show(str)
        End Try
    End Sub

    ''' <summary>
    ''' Click helper: handles each ObjUtils entry of the UltraDropDown type whose column holds the
    ''' active cell. For each one it rebinds the dropdown to its full table, turns off autocomplete
    ''' for the column and opens the list. Rebinding to the full table removes any filter left by
    ''' the search helpers. An active row is required.
    ''' </summary>
    Public Sub setUltraGridClickCell(ByVal e As Infragistics.Win.UltraWinGrid.ClickCellEventArgs, ByVal utg As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal obj As ObjUtils)
        ' Each item of obj.getListObject is cast to ObjUtils: getCell gives the grid column key,
        ' getObject the dropdown and getObj_datatable its source table.
        For index As Integer = 0 To obj.getListObject.Count - 1
            Dim dt As DataTable = CType(obj.getListObject.Item(index), ObjUtils).getObj_datatable
            If CType(obj.getListObject.Item(index), ObjUtils).getObjectType = ObjUtils._UltraDropDown Then
                Dim cell As String = CType(obj.getListObject.Item(index), ObjUtils).getCell
                ' Exists skips entries whose column is not in the active row.
                If utg.ActiveRow.Cells.Exists(cell) Then
                    If utg.ActiveRow.Cells(cell).IsActiveCell Then
                        Dim udd As Infragistics.Win.UltraWinGrid.UltraDropDown = CType(obj.getListObject.Item(index), ObjUtils).getObject
                        udd.DataSource = dt
                        ' Columns are looked up in band 0 only, so the dropdown column must be in
                        ' the root band.
                        utg.DisplayLayout.Bands(0).Columns(cell).AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
                        ' ToggleDropdown would close a list that is already open, which is why
                        ' DroppedDown is checked first.
                        If Not utg.ActiveRow.Cells(cell).DroppedDown Then
                            utg.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ToggleDropdown)
                        End If
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' CellChange helper: opens the dropdown of the active dropdown column if it is closed. When
    ''' flagKeyDown is True, it also filters that dropdown by the cell's current text; passing False
    ''' only opens the list.
    ''' </summary>
    Public Sub setUltraGridCellChange(ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs, ByVal obj As ObjUtils, ByVal utg As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal flagKeyDown As Boolean)
        For index As Integer = 0 To obj.getListObject.Count - 1
            Dim dt As DataTable = CType(obj.getListObject.Item(index), ObjUtils).getObj_datatable
            If CType(obj.getListObject.Item(index), ObjUtils).getObjectType = ObjUtils._UltraDropDown Then
                Dim cell As String = CType(obj.getListObject.Item(index), ObjUtils).getCell
                If utg.ActiveRow.Cells.Exists(cell) Then
                    ' And evaluates both sides, so the Cells lookup runs even when the first test
                    ' is False; the Exists check above guarantees the key is present.
                    If utg.ActiveRow.Cells(cell).IsActiveCell And Not utg.ActiveRow.Cells(cell).DroppedDown Then
                        utg.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ToggleDropdown)
                    End If
                    If utg.ActiveRow.Cells(cell).IsActiveCell And flagKeyDown = True Then
                        Dim udd As Infragistics.Win.UltraWinGrid.UltraDropDown = CType(obj.getListObject.Item(index), ObjUtils).getObject
                        utg.DisplayLayout.Bands(0).Columns(cell).AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
                        ' Example: typing "ab" into the cell filters the dropdown to the rows
                        ' where any searchable column contains "ab".
                        setUltraDropDownTimKiemNhanh(dt, udd, utg.ActiveRow.Cells(cell).Text.Trim)
                    End If
                End If
            End If
        Next


    End Sub

    ''' <summary>
    ''' Does the same select-all and focus as setComboClick, then opens the list if it is closed.
    ''' data is not read.
    ''' </summary>
    Public Sub setUltraComboClick(ByVal data As DataTable, ByVal cbo As Infragistics.Win.UltraWinGrid.UltraCombo)

        With cbo
            .Textbox.SelectionStart = 0
            .Textbox.SelectionLength = Len(.Text)
            .Focus()
        End With
        If Not cbo.IsDroppedDown Then
            cbo.ToggleDropdown()
        End If

    End Sub

    ''' <summary>
    ''' Filters by cbo.Value instead of the text, after switching autocomplete off. Errors are
    ''' swallowed, and the previous DataSource stays bound.
    ''' </summary>
    Public Sub setUltraComboTimKiemNhanh(ByVal data As DataTable, ByVal cbo As Infragistics.Win.UltraWinGrid.UltraCombo)
        cbo.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        Try

            Dim dv As New DataView(data)
            ' cbo.Value is an Object and is converted to String for the search.
            Dim str As String = getViewSQL(data, cbo.Value).Trim
            If str.EndsWith("or") Then
                str = str.Substring(0, str.Length - 2)
            End If
            dv.RowFilter = str
            If dv Is Nothing Then
                Exit Sub
            Else
                cbo.DataSource = dv
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Dropdown search whose text is the trimmed first cell of the dropdown's own active row. The
    ''' dropdown must have an active row.
    ''' </summary>
    Public Sub setUltraDropDownTimKiemNhanh(ByVal data As DataTable, ByVal udd As Infragistics.Win.UltraWinGrid.UltraDropDown)
        Dim str As String
        Try
            Dim dv As New DataView(data)
            str = getViewSQL(data, udd.ActiveRow.Cells(0).Text.Trim).Trim
            If str.EndsWith("or") Then
                str = str.Substring(0, str.Length - 2)
            End If
            dv.RowFilter = str
            If dv Is Nothing Then
                Exit Sub
            Else
                udd.DataSource = dv
            End If

        Catch ex As Exception
            MessageBox.Show(str)
        End Try
    End Sub
    ''' <summary>
    ''' InitializeRow helper: checks each DataTable column of the row against the schema and marks
    ''' failures with DataRow column errors and a row error. For columns that disallow nulls, String
    ''' values fail on DBNull or empty text and DateTime values fail when IsDate rejects them. ht
    ''' and utg are not read.
    ''' </summary>
    Public Sub setUltragrid_InitializeRow(ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs, ByVal datatable As DataTable, ByVal utg As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal ht As System.Collections.Hashtable)
        ' The grid row must be bound to a DataRowView; the errors are written to its underlying
        ' DataRow.
        Dim drv As DataRowView = CType(e.Row.ListObject, DataRowView)
        ' Reset for each row so an earlier row's error does not carry over.
        rowError = ""
        For Each column As DataColumn In datatable.Columns
            stencot = column.ColumnName
            Dim loaidulieu As String = datatable.Columns.Item(stencot).DataType.ToString
            ' AllowDBNull is turned into "True"/"False" text, and the checks below compare that
            ' text.
            Dim cophepnull As String = datatable.Columns.Item(stencot).AllowDBNull.ToString
            Dim duynhat As String = datatable.Columns.Item(stencot).Unique.ToString
            If loaidulieu = "System.String" Then
                ' e.Row.Cells(stencot) requires a grid column for every table column. Example: a
                ' non-null String column holding "" gets the column error and sets the row error.
                If (IsDBNull(e.Row.Cells(stencot).Value) Or e.Row.Cells(stencot).Value.Equals("")) And cophepnull = "False" Then
                    rowError = "Dòng dữ liệu bị lỗi"
                    cellError = "Ô dữ liệu bị lỗi"
                    drv.Row.SetColumnError(stencot, cellError)
                Else
                    cellError = ""
                    drv.Row.SetColumnError(stencot, cellError)
                End If
            End If
            If loaidulieu = "System.DateTime" Then
                ' In VB, And binds tighter than Or, so the test is (not a date And not nullable)
                ' Or (Nothing And not nullable). Both halves therefore need the column to disallow
                ' nulls.
                If Not IsDate(e.Row.Cells(stencot).Value) And cophepnull = "False" Or e.Row.Cells(stencot).Value Is Nothing And cophepnull = "False" Then
                    rowError = "Dòng dữ liệu bị lỗi"
                    cellError = "Ô dữ liệu bị lỗi"
                    drv.Row.SetColumnError(stencot, cellError)
                Else
                    cellError = ""
                    drv.Row.SetColumnError(stencot, cellError)

                End If
            End If
            If loaidulieu = "System.Double" Or loaidulieu = "System.Decimal" Or loaidulieu = "System.Int16" Or loaidulieu = "System.Int32" Or loaidulieu = "System.Int64" Then
                ' For numeric columns, a failing value takes the empty Then branch, so any earlier
                ' error on that column stays as it was. A passing value clears it.
                If Not IsNumeric(e.Row.Cells(stencot).Value) And cophepnull = "False" Then
                Else
                    cellError = ""
                    drv.Row.SetColumnError(stencot, cellError)
                End If
            End If
        Next
        ' Written once after the loop. It is empty when every column passed, which clears any
        ' previous row error.
        drv.Row.RowError = rowError
    End Sub
    ''' <summary>
    ''' Variant that takes a list of column names (lstLoi) that must not be DBNull, whatever the
    ''' schema says. In this variant String columns fail only on DBNull, not on empty text, and
    ''' numeric failures are marked.
    ''' </summary>
    Public Sub setUltragrid_InitializeRow(ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs, ByVal datatable As DataTable, ByVal utg As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal lstLoi As ArrayList)
        Dim drv As DataRowView = CType(e.Row.ListObject, DataRowView)
        rowError = ""
        For Each column As DataColumn In datatable.Columns
            stencot = column.ColumnName
            Dim loaidulieu As String = datatable.Columns.Item(stencot).DataType.ToString
            Dim cophepnull As String = datatable.Columns.Item(stencot).AllowDBNull.ToString
            Dim duynhat As String = datatable.Columns.Item(stencot).Unique.ToString
            If loaidulieu = "System.String" Then
                If IsDBNull(e.Row.Cells(stencot).Value) And cophepnull = "False" Then
                    rowError = "Dòng dữ liệu bị lỗi"
                    cellError = "Ô dữ liệu bị lỗi"
                    drv.Row.SetColumnError(stencot, cellError)
                Else
                    cellError = ""
                    drv.Row.SetColumnError(stencot, cellError)
                End If
            End If
            If loaidulieu = "System.DateTime" Then
                If Not IsDate(e.Row.Cells(stencot).Value) And cophepnull = "False" Then
                    rowError = "Dòng dữ liệu bị lỗi"
                    cellError = "Ô dữ liệu bị lỗi"
                    drv.Row.SetColumnError(stencot, cellError)
                Else
                    cellError = ""
                    drv.Row.SetColumnError(stencot, cellError)
                End If
            End If
            If loaidulieu = "System.Double" Or loaidulieu = "System.Decimal" Or loaidulieu = "System.Int16" Or loaidulieu = "System.Int32" Or loaidulieu = "System.Int64" Then
                If Not IsNumeric(e.Row.Cells(stencot).Value) And cophepnull = "False" Then
                    rowError = "Dòng dữ liệu bị lỗi"
                    cellError = "Ô dữ liệu bị lỗi"
                    drv.Row.SetColumnError(stencot, cellError)
                Else
                    cellError = ""
                    drv.Row.SetColumnError(stencot, cellError)
                End If
            End If

            ' Extra pass for the current column: if its name is in lstLoi and its value is DBNull,
            ' an error is set even when AllowDBNull is True. The name match uses String.Equals.
            ' This pass only adds errors; it never clears one set above.
            For i = 0 To (lstLoi.Count - 1)
                If stencot.Equals(lstLoi(i).ToString) Then
                    If (IsDBNull(e.Row.Cells(stencot).Value)) Then
                        rowError = "Dòng dữ liệu bị lỗi"
                        cellError = "Ô dữ liệu bị lỗi"
                        drv.Row.SetColumnError(stencot, cellError)
                    End If
                End If
            Next
        Next
        drv.Row.RowError = rowError
    End Sub

    ''' <summary>
    ''' Schema-only variant: same String and DateTime rules as the Hashtable overload. In addition,
    ''' non-numeric values in numeric columns that disallow nulls are marked as errors.
    ''' </summary>
    Public Sub setUltragrid_InitializeRow(ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs, ByVal datatable As DataTable, ByVal utg As Infragistics.Win.UltraWinGrid.UltraGrid)

        Dim drv As DataRowView = CType(e.Row.ListObject, DataRowView)
        rowError = ""
        For Each column As DataColumn In datatable.Columns
            stencot = column.ColumnName
            Dim loaidulieu As String = datatable.Columns.Item(stencot).DataType.ToString
            Dim cophepnull As String = datatable.Columns.Item(stencot).AllowDBNull.ToString
            Dim duynhat As String = datatable.Columns.Item(stencot).Unique.ToString
            If loaidulieu = "System.String" Then
                If (IsDBNull(e.Row.Cells(stencot).Value) Or e.Row.Cells(stencot).Value.Equals("")) And cophepnull = "False" Then
                    rowError = "Dòng dữ liệu bị lỗi"
                    cellError = "Ô dữ liệu bị lỗi"
                    drv.Row.SetColumnError(stencot, cellError)
                Else
                    cellError = ""
                    drv.Row.SetColumnError(stencot, cellError)
                End If
            End If
            If loaidulieu = "System.DateTime" Then
                If Not IsDate(e.Row.Cells(stencot).Value) And cophepnull = "False" Or e.Row.Cells(stencot).Value Is Nothing And cophepnull = "False" Then
                    rowError = "Dòng dữ liệu bị lỗi"
                    cellError = "Ô dữ liệu bị lỗi"
                    drv.Row.SetColumnError(stencot, cellError)
                Else
                    cellError = ""
                    drv.Row.SetColumnError(stencot, cellError)
                End If
            End If
            If loaidulieu = "System.Double" Or loaidulieu = "System.Decimal" Or loaidulieu = "System.Int16" Or loaidulieu = "System.Int32" Or loaidulieu = "System.Int64" Then
                ' IsNumeric is False for DBNull, so an empty non-nullable numeric cell is flagged
                ' too. Example: Qty = DBNull with AllowDBNull False gives an error.
                If Not IsNumeric(e.Row.Cells(stencot).Value) And cophepnull = "False" Then
                    rowError = "Dòng dữ liệu bị lỗi"
                    cellError = "Ô dữ liệu bị lỗi"
                    drv.Row.SetColumnError(stencot, cellError)
                Else
                    cellError = ""
                    drv.Row.SetColumnError(stencot, cellError)
                End If
            End If
        Next
        drv.Row.RowError = rowError
    End Sub
    ''' <summary>
    ''' AfterRowInsert helper: fills a new grid row with default values from ht, keyed by column
    ''' name. Only keys that equal a DataTable column name are applied, and other keys are ignored.
    ''' Each failed assignment is shown on its own and the loop continues.
    ''' </summary>
    Public Sub setUltraGrid_AfterRowInsert(ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs, ByVal ht As Hashtable, ByVal dt As DataTable)
        For Each col As DataColumn In dt.Columns
            stencot = col.ColumnName
            ' The whole Hashtable is scanned for each column, so the cost is columns × entries.
            ' The Key comparison is late-bound between Object and String.
            For Each de As DictionaryEntry In ht
                If de.Key = stencot Then
                    Try
                        e.Row.Cells(stencot).Value = de.Value
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' BeforeCellDeactivate helper: validates the active row before focus leaves a cell, and sets
    ''' e.Cancel to keep the user on that cell. It stops at the first failure, so the user sees at
    ''' most one message per attempt. The messages use M_GlobalVariable.m_sTieuDe as their caption.
    ''' </summary>
    Public Sub setUltraGrid_BeforeCellDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs, ByVal dt As DataTable, ByVal utg As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal obj As ObjUtils)
        ' Validation is skipped when the active row's Index is -1. ActiveRow is read without a
        ' Nothing check.
        If Not utg.ActiveRow.Index = -1 Then
            For Each column As DataColumn In dt.Columns
                Dim stencot As String = column.ColumnName
                Dim loaidulieu As String = dt.Columns.Item(stencot).DataType.ToString
                'get cophepnull
                Dim cophepnull As String = dt.Columns.Item(stencot).AllowDBNull.ToString
                Dim duynhat As String = dt.Columns.Item(stencot).Unique.ToString
                ' The inner loop walks the band's columns only to find the visible one whose Key
                ' equals the table column, so hidden columns are never validated. Every table
                ' column must also exist as a grid cell for the sActiveCell lookup.
                For i As Integer = 0 To utg.ActiveRow.Band.Columns.Count - 1
                    Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn = utg.ActiveRow.Band.Columns.Item(i)
                    ' Holds the text "True" or "False" for whether this table column's cell is the
                    ' active one; the null checks below only fire for the cell being left.
                    Dim sActiveCell As String = utg.ActiveRow.Cells(stencot).IsActiveCell.ToString
                    If Not col.Hidden() Then
                        Dim tieude As String = col.Header.Caption

                        If loaidulieu = "System.String" And col.Key = stencot Then
                            ' Required-string check: DBNull or Nothing in the active cell, with
                            ' AllowDBNull False, shows the message and cancels. This overload does
                            ' not catch empty text "".
                            If (IsDBNull(utg.ActiveRow.Cells(stencot).Value) Or utg.ActiveRow.Cells(stencot).Value Is Nothing) And cophepnull = "False" And sActiveCell = "True" Then
                                MessageBox.Show("'" & tieude & "' không thể rỗng !!!", M_GlobalVariable.m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                e.Cancel = True
                                Exit Sub
                            End If
                            'khac null
                            'kiem tra duy nhat
                            If duynhat = "True" Then
                                Try
                                    ' Uniqueness is checked for every visible unique String column
                                    ' of the row, not only the active cell. A value found in
                                    ' another row cancels. Exceptions from the lookup are ignored
                                    ' and count as no duplicate.
                                    If getKiemTraItemTrongUltragrid(utg, CStr(utg.ActiveRow.Cells(stencot).Value), stencot) Then
                                        MessageBox.Show("'" & tieude & "' đã tồn tại , bạn phải chọn giá trị khác !!!", M_GlobalVariable.m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                Catch ex As Exception

                                End Try
                            End If
                            ' Dropdown-bound columns: the value must exist in the entry's table
                            ' under the dropdown's ValueMember, as checked by
                            ' ObjUtils.getKiemTraItemTrongDatatable. Any exception here ends
                            ' validation without cancelling, so the cell is left.
                            For j = 0 To obj.getListObject.Count - 1
                                Try
                                    If CType(obj.getListObject.Item(j), ObjUtils).getObjectType = ObjUtils._UltraDropDown Then
                                        Dim tencot As String = CType(obj.getListObject.Item(j), ObjUtils).getCell
                                        Dim value As Object = CType(CType(obj.getListObject.Item(j), ObjUtils).getObject, Infragistics.Win.UltraWinGrid.UltraDropDown).ValueMember
                                        Dim dt1 As DataTable = CType(obj.getListObject.Item(j), ObjUtils).getObj_datatable
                                        If stencot = tencot Then
                                            If Not obj.getKiemTraItemTrongDatatable(dt1, CStr(utg.ActiveRow.Cells(stencot).Value), value) Then
                                                MessageBox.Show("'" & tieude & "' không đúng , bạn phải chọn giá trị khác !!!", M_GlobalVariable.m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                e.Cancel = True
                                                Exit Sub
                                            End If
                                        End If
                                    End If
                                Catch ex As Exception
                                    Exit Sub
                                End Try
                            Next
                        End If
                        tieude = col.Header.Caption
                        ' Date and numeric columns are only checked for DBNull on the active cell;
                        ' there is no format or range check here.
                        If loaidulieu = "System.DateTime" And col.Key = stencot And sActiveCell = "True" Then
                            If (IsDBNull(utg.ActiveRow.Cells(stencot).Value)) And cophepnull = "False" Then
                                If (IsDBNull(utg.ActiveRow.Cells(stencot).Value)) And cophepnull = "False" Then
                                    MessageBox.Show("'" & tieude & "' không thể rỗng !!!", M_GlobalVariable.m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    e.Cancel = True
                                    Exit Sub
                                End If

                            Else

                            End If

                        End If
                        If (loaidulieu = "System.Double" Or loaidulieu = "System.Decimal" Or loaidulieu = "System.Int16" Or loaidulieu = "System.Int32" Or loaidulieu = "System.Int64") And col.Key = stencot And sActiveCell = "True" Then
                            If (IsDBNull(utg.ActiveRow.Cells(stencot).Value)) And cophepnull = "False" Then
                                If (IsDBNull(utg.ActiveRow.Cells(stencot).Value)) And cophepnull = "False" Then
                                    MessageBox.Show("'" & tieude & "' không thể rỗng !!!", M_GlobalVariable.m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            Else

                            End If
                        End If
                    End If
                Next
            Next
        End If

    End Sub
    ''' <summary>
    ''' Variant that takes a list of column names that must not be empty. For those columns an empty
    ''' string also counts as missing, and DBNull is rejected even if the schema allows it. All
    ''' checks sit inside a loop over lst, so an empty list validates nothing, and several entries
    ''' repeat the same checks once per entry.
    ''' </summary>
    Public Sub setUltraGrid_BeforeCellDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs, ByVal dt As DataTable, ByVal utg As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal obj As ObjUtils, ByVal lst As ArrayList)
        If Not utg.ActiveRow.Index = -1 Then
            For Each column As DataColumn In dt.Columns
                Dim stencot As String = column.ColumnName
                Dim loaidulieu As String = dt.Columns.Item(stencot).DataType.ToString
                'get cophepnull
                Dim cophepnull As String = dt.Columns.Item(stencot).AllowDBNull.ToString
                Dim duynhat As String = dt.Columns.Item(stencot).Unique.ToString
                For i As Integer = 0 To utg.ActiveRow.Band.Columns.Count - 1
                    Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn = utg.ActiveRow.Band.Columns.Item(i)
                    Dim sActiveCell As String = utg.ActiveRow.Cells(stencot).IsActiveCell.ToString
                    If Not col.Hidden() Then
                        Dim tieude As String = col.Header.Caption
                        'ngoai lst-> ok
                        'trong lst-> ko lay gia tri dong nay la gia tri mac dinh
                        For k = 0 To lst.Count - 1
                            If loaidulieu = "System.String" And col.Key = stencot Then
                                ' Precedence: (DBNull And not nullable And active) Or (column
                                ' equals lst(k) And not nullable And active And value equals "").
                                ' The empty-text test therefore applies only to the column named
                                ' by the current list entry.
                                If (IsDBNull(utg.ActiveRow.Cells(stencot).Value)) And cophepnull = "False" And sActiveCell = "True" Or stencot = lst(k).ToString And cophepnull = "False" And sActiveCell = "True" And utg.ActiveRow.Cells(stencot).Value.Equals("") Then
                                    MessageBox.Show("'" & tieude & "' không thể rỗng !!!", M_GlobalVariable.m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                'khac null
                                'kiem tra duy nhat
                                If duynhat = "True" Then
                                    ' Unlike the overload above, the duplicate lookup is not
                                    ' wrapped in Try, so its exceptions reach the caller.
                                    If getKiemTraItemTrongUltragrid(utg, CStr(utg.ActiveRow.Cells(stencot).Value), stencot) Then
                                        MessageBox.Show("'" & tieude & "' đã tồn tại , bạn phải chọn giá trị khác !!!", M_GlobalVariable.m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                                For j = 0 To obj.getListObject.Count - 1
                                    Try
                                        If CType(obj.getListObject.Item(j), ObjUtils).getObjectType = ObjUtils._UltraDropDown Then
                                            Dim tencot As String = CType(obj.getListObject.Item(j), ObjUtils).getCell
                                            Dim value As Object = CType(CType(obj.getListObject.Item(j), ObjUtils).getObject, Infragistics.Win.UltraWinGrid.UltraDropDown).ValueMember
                                            Dim dt1 As DataTable = CType(obj.getListObject.Item(j), ObjUtils).getObj_datatable
                                            If stencot = tencot Then
                                                ' Here the dropdown value check also requires the
                                                ' cell to be active.
                                                If Not obj.getKiemTraItemTrongDatatable(dt1, CStr(utg.ActiveRow.Cells(stencot).Value), value) And utg.ActiveRow.Cells(stencot).IsActiveCell Then
                                                    MessageBox.Show("'" & tieude & "' không đúng , bạn phải chọn giá trị khác !!!", M_GlobalVariable.m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                    e.Cancel = True
                                                    Exit Sub
                                                End If
                                            End If
                                        End If
                                    Catch ex As Exception
                                        Exit Sub
                                    End Try
                                Next
                            End If
                            'khac chuoi rong
                            tieude = col.Header.Caption
                            If loaidulieu = "System.DateTime" And col.Key = stencot And sActiveCell = "True" Then
                                If (IsDBNull(utg.ActiveRow.Cells(stencot).Value)) And cophepnull = "False" Then
                                    If (IsDBNull(utg.ActiveRow.Cells(stencot).Value)) And cophepnull = "False" Then
                                        MessageBox.Show("'" & tieude & "' không thể rỗng !!!", M_GlobalVariable.m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        e.Cancel = True
                                        Exit Sub
                                    End If

                                Else

                                End If

                            End If
                            If (loaidulieu = "System.Double" Or loaidulieu = "System.Decimal" Or loaidulieu = "System.Int16" Or loaidulieu = "System.Int32" Or loaidulieu = "System.Int64") And col.Key = stencot And sActiveCell = "True" Then
                                If (IsDBNull(utg.ActiveRow.Cells(stencot).Value)) And cophepnull = "False" Then
                                    If (IsDBNull(utg.ActiveRow.Cells(stencot).Value)) And cophepnull = "False" Then
                                        MessageBox.Show("'" & tieude & "' không thể rỗng !!!", M_GlobalVariable.m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                Else

                                End If
                            End If
                            ' Columns named in lst are rejected when the active cell holds DBNull,
                            ' regardless of AllowDBNull. The caption is read from the cell's own
                            ' column.
                            For q = 0 To lst.Count - 1
                                If stencot.Equals(lst(q).ToString) Then
                                    If (IsDBNull(utg.ActiveRow.Cells(stencot).Value)) And sActiveCell = "True" Then
                                        tieude = utg.ActiveRow.Cells(stencot).Column.Header.Caption
                                        MessageBox.Show("'" & tieude & "' không thể rỗng !!!", M_GlobalVariable.m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            Next
                        Next k
                    End If
                Next
            Next
        End If

    End Sub
    ''' <summary>
    ''' Case-insensitive exact match of item against columnName in every row. datatable is typed
    ''' Object and accessed late-bound through its Rows. Example: item "abc" matches a row value
    ''' "ABC" but not "abcd". DBNull values compare as empty text, and an empty table gives False. A
    ''' missing column shows the error and returns False.
    ''' </summary>
    Public Function getKiemTraItemTrongDatatable(ByVal datatable As Object, ByVal item As String, ByVal columnName As String) As Boolean
        Try
            For Each row As DataRow In datatable.Rows
                If item.ToUpper = UCase(row.Item(columnName).ToString) Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True when another top-level row of the grid already holds item in columnName. The
    ''' active row is skipped by index, so a row never counts as its own duplicate. Example: with
    ''' rows "A","B","A", row 0 active and item "A", the scan returns True at i = 2.
    ''' </summary>
    Public Function getKiemTraItemTrongUltragrid(ByVal utg As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal item As String, ByVal columnName As String) As Boolean
        If Not IsDBNull(utg.ActiveCell) Then
            Dim currentRowIndex As Integer
            Dim sDuLieu As String
            Dim sDuLieuTuNhap As String
            ' utg.Rows is the root band's row collection, so rows of child bands are not scanned.
            For i = 0 To utg.Rows.Count - 1
                Try
                    ' Cell values are converted to String implicitly. A value that cannot convert,
                    ' such as DBNull, raises, and the Catch ends the whole scan with False even if
                    ' a later row would match.
                    sDuLieu = utg.Rows(i).Cells(columnName).Value
                    sDuLieuTuNhap = utg.ActiveRow.Cells(columnName).Value
                    currentRowIndex = utg.ActiveRow.Index
                    If sDuLieu = item And i <> currentRowIndex Then
                        Return True
                    End If
                Catch ex As Exception
                    Return False
                End Try
            Next
        End If
        Return False
    End Function
    ''' <summary>
    ''' AfterCellActivate helper: when the newly active cell belongs to a dropdown-bound column, it
    ''' toggles that column's dropdown and rebinds the dropdown to its full table, which clears any
    ''' filter left by earlier searches.
    ''' </summary>
    Public Sub setUltraGrid_AfterCellActivate(ByVal sender As Object, ByVal e As System.EventArgs, ByVal utg As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal obj As ObjUtils)
        If Not utg.ActiveRow.Index = -1 Then
            For i As Integer = 0 To obj.getListObject.Count - 1
                If CType(obj.getListObject.Item(i), ObjUtils).getObjectType = ObjUtils._UltraDropDown Then
                    Dim cell As String = CType(obj.getListObject.Item(i), ObjUtils).getCell
                    Dim dt As DataTable = CType(obj.getListObject.Item(i), ObjUtils).getObj_datatable
                    If utg.ActiveRow.Cells.Exists(cell) Then
                        If utg.ActiveRow.Cells(cell).IsActiveCell Then
                            ' No DroppedDown check comes first here, so this flips whatever the
                            ' current state is, unlike setUltraGridClickCell.
                            utg.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ToggleDropdown)
                            Dim udd As Infragistics.Win.UltraWinGrid.UltraDropDown = CType(obj.getListObject.Item(i), ObjUtils).getObject
                            udd.DataSource = dt
                        End If
                    End If
                End If
            Next
        End If
    End Sub


End Module
End Namespace
