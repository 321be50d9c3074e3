' Stand-in display for the Infragistics grid controls of the program, written from the program's calls: a DataGridView showing the
' grid's rows, a TextBox editing the active cell and a popup form holding an UltraDropDown's rows while a cell's list is open.
Namespace Infragistics.Win.UltraWinGrid
    ''' <summary>
    ''' GridView mirrors an UltraGridBase: Rebuild recreates columns from the grid's visible columns
    ''' and rows from its unfiltered rows (plus the template row when shown), tagging each with its
    ''' grid column or row so FindRow and FindColumn map back by reference. While the view changes
    ''' its own rows, selection or current cell it raises _syncing, so OnSelectionChanged and
    ''' ShowCurrent do not echo those changes back to the grid. PlaceEditor lays the EditBox over
    ''' the edited cell and runs again after scrolls and column resizes, and both controls hand
    ''' their keys to the grid's ChildKeyDown and ChildKeyPress. ListPopup lends a drop-down's view
    ''' a borderless window and gives it back on HideList.
    ''' </summary>
    Friend Class GridView
        Inherits DataGridView
        Private ReadOnly _owner As UltraGridBase
        Private _syncing As Boolean

        Friend Sub New(ByVal owner As UltraGridBase)
            _owner = owner
            Dock = DockStyle.Fill
            [ReadOnly] = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            AutoGenerateColumns = False
            MultiSelect = True
            SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            RowHeadersWidth = 30
            BackgroundColor = SystemColors.Window
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            Rebuild()
        End Sub

        Friend Sub Rebuild()
            _syncing = True
            Try
                Rows.Clear()
                Columns.Clear()
                Dim ov As UltraGridOverride = _owner.DisplayLayout.Override
                If ov.RowAlternateAppearance.BackColor <> Color.Empty Then AlternatingRowsDefaultCellStyle.BackColor = ov.RowAlternateAppearance.BackColor
                Dim cols As List(Of UltraGridColumn) = _owner.VisibleColumns()
                For Each c As UltraGridColumn In cols
                    Dim dc As New DataGridViewTextBoxColumn With {.Name = c.Key, .HeaderText = c.Header.Caption, .Width = c.Width, .Tag = c, .SortMode = DataGridViewColumnSortMode.NotSortable}
                    If c.CellAppearance.TextHAlign = HAlign.Right Then dc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    If c.CellAppearance.TextHAlign = HAlign.Center Then dc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Columns.Add(dc)
                Next
                ColumnHeadersVisible = _owner.DisplayLayout.Band0.ColHeadersVisible
                AutoSizeColumnsMode = If(_owner.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
                If cols.Count > 0 Then
                    For Each r As UltraGridRow In _owner.Rows.Items
                        If Not r.FilteredOut Then AddRow(r)
                    Next
                    If _owner.ShowTemplate Then AddRow(_owner.TemplateRow)
                    For Each r As UltraGridRow In _owner.SelectedRowList()
                        Dim gr As DataGridViewRow = FindRow(r)
                        If gr IsNot Nothing Then gr.Selected = True
                    Next
                End If
            Finally
                _syncing = False
            End Try
            ShowCurrent()
            AlignFilterBoxes()
        End Sub

        Private Sub AddRow(ByVal r As UltraGridRow)
            Dim i As Integer = Rows.Add()
            Rows(i).Tag = r
            Fill(Rows(i))
        End Sub
        Private Sub Fill(ByVal gr As DataGridViewRow)
            Dim r As UltraGridRow = CType(gr.Tag, UltraGridRow)
            _owner.EnsureInit(r)
            For Each dc As DataGridViewColumn In Columns
                gr.Cells(dc.Index).Value = If(r.IndexF < 0, "", _owner.DisplayText(r.Cells.CellFor(CType(dc.Tag, UltraGridColumn))))
            Next
        End Sub
        Friend Function FindRow(ByVal r As UltraGridRow) As DataGridViewRow
            For Each gr As DataGridViewRow In Rows
                If gr.Tag Is r Then Return gr
            Next
            Return Nothing
        End Function
        Private Function FindColumn(ByVal c As UltraGridColumn) As DataGridViewColumn
            For Each dc As DataGridViewColumn In Columns
                If dc.Tag Is c Then Return dc
            Next
            Return Nothing
        End Function

        Friend Sub RefreshRow(ByVal r As UltraGridRow)
            If Not IsHandleCreated Then Return
            Dim gr As DataGridViewRow = FindRow(r)
            If gr IsNot Nothing Then Fill(gr) Else _owner.InvalidateView()
        End Sub

        ''' <summary>Shows the grid's active cell (else its active row's first cell) as the view's current cell and places the editor over an edited cell.</summary>
        Friend Sub ShowCurrent()
            If _syncing OrElse Not IsHandleCreated Then Return
            Dim c As UltraGridCell = _owner.ActiveCellF
            If c Is Nothing AndAlso _owner.ActiveRowF IsNot Nothing AndAlso Columns.Count > 0 Then c = _owner.ActiveRowF.Cells.CellFor(CType(Columns(0).Tag, UltraGridColumn))
            If c IsNot Nothing Then
                Dim gr As DataGridViewRow = FindRow(c.Row)
                Dim dc As DataGridViewColumn = FindColumn(c.Column)
                If gr IsNot Nothing AndAlso dc IsNot Nothing AndAlso (CurrentCell Is Nothing OrElse CurrentCell.RowIndex <> gr.Index OrElse CurrentCell.ColumnIndex <> dc.Index) Then
                    _syncing = True
                    Try
                        CurrentCell = gr.Cells(dc.Index)
                    Catch ex As InvalidOperationException
                    Finally
                        _syncing = False
                    End Try
                End If
            End If
            PlaceEditor()
        End Sub

        Friend Sub PlaceEditor()
            Dim ed As EditBox = _owner.Editor
            Dim c As UltraGridCell = _owner.EditCell
            If c Is Nothing Then
                ed.Visible = False
                Return
            End If
            If Not IsHandleCreated Then Return
            Dim gr As DataGridViewRow = FindRow(c.Row)
            Dim dc As DataGridViewColumn = FindColumn(c.Column)
            If gr Is Nothing OrElse dc Is Nothing Then Return
            Dim rect As Rectangle = GetCellDisplayRectangle(dc.Index, gr.Index, False)
            If rect.Width <= 0 Then
                ScrollTo(c.Row)
                rect = GetCellDisplayRectangle(dc.Index, gr.Index, False)
            End If
            rect.Offset(Left, Top)
            ed.Bounds = rect
            ed.Visible = True
            ed.BringToFront()
            If _owner.ContainsFocus Then ed.Focus()
            _owner.RepositionList()
        End Sub

        Friend Sub ScrollTo(ByVal r As UltraGridRow)
            Dim gr As DataGridViewRow = FindRow(r)
            If gr Is Nothing OrElse Not IsHandleCreated Then Return
            Try
                FirstDisplayedScrollingRowIndex = gr.Index
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Friend Sub AlignFilterBoxes()
            Dim p As Panel = _owner.FilterPanel
            If Not p.Visible Then Return
            Dim x As Integer = If(RowHeadersVisible, RowHeadersWidth, 0) - HorizontalScrollingOffset
            For Each tb As Control In p.Controls
                Dim c As UltraGridColumn = CType(tb.Tag, UltraGridColumn)
                Dim dc As DataGridViewColumn = FindColumn(c)
                Dim w As Integer = If(dc Is Nothing, c.Width, dc.Width)
                tb.SetBounds(x, 0, w, p.Height)
                x += w
            Next
        End Sub
        ''' <summary>A width set on screen (outside fill mode) becomes the column's Width.</summary>
        Protected Overrides Sub OnColumnWidthChanged(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            Dim c As UltraGridColumn = TryCast(e.Column.Tag, UltraGridColumn)
            If Not _syncing AndAlso c IsNot Nothing AndAlso AutoSizeColumnsMode <> DataGridViewAutoSizeColumnsMode.Fill AndAlso c.Width <> e.Column.Width Then c.Width = e.Column.Width
            AlignFilterBoxes()
            PlaceEditor()
        End Sub
        Protected Overrides Sub OnScroll(ByVal e As ScrollEventArgs)
            MyBase.OnScroll(e)
            AlignFilterBoxes()
            PlaceEditor()
        End Sub

        Friend Function SelectedGridCells() As List(Of UltraGridCell)
            Dim l As New List(Of UltraGridCell)
            For Each gc As DataGridViewCell In SelectedCells
                Dim r As UltraGridRow = TryCast(Rows(gc.RowIndex).Tag, UltraGridRow)
                If r IsNot Nothing AndAlso r.IndexF >= 0 Then l.Add(r.Cells.CellFor(CType(Columns(gc.ColumnIndex).Tag, UltraGridColumn)))
            Next
            Return l
        End Function

        Protected Overrides Sub OnSelectionChanged(ByVal e As EventArgs)
            MyBase.OnSelectionChanged(e)
            If _syncing Then Return
            Dim l As New List(Of UltraGridRow)
            For Each gr As DataGridViewRow In SelectedRows
                Dim r As UltraGridRow = TryCast(gr.Tag, UltraGridRow)
                If r IsNot Nothing Then l.Add(r)
            Next
            _owner.SetSelectedRows(l)
        End Sub

        Protected Overrides Sub OnCellMouseDown(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseDown(e)
            If e.Button <> MouseButtons.Left OrElse e.RowIndex < 0 OrElse e.RowIndex >= Rows.Count OrElse e.ColumnIndex < 0 Then Return
            Dim r As UltraGridRow = CType(Rows(e.RowIndex).Tag, UltraGridRow)
            Dim cell As UltraGridCell = r.Cells.CellFor(CType(Columns(e.ColumnIndex).Tag, UltraGridColumn))
            BeginInvoke(New MethodInvoker(Sub() _owner.UserClickCell(cell)))
        End Sub

        ''' <summary>A click on a row selector makes its row the active row (Mono raises no CellMouseDown for it).</summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim hit As HitTestInfo = HitTest(e.X, e.Y)
            If e.Button <> MouseButtons.Left OrElse hit.Type <> DataGridViewHitTestType.RowHeader OrElse hit.RowIndex >= Rows.Count Then Return
            Dim r As UltraGridRow = CType(Rows(hit.RowIndex).Tag, UltraGridRow)
            If _owner.ListOwner Is Nothing AndAlso r.IndexF >= 0 Then _owner.ActiveRow = r
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return EditBox.NavKey(keyData) OrElse MyBase.IsInputKey(keyData)
        End Function
        ''' <summary>Every key the view gets goes to the grid's KeyDown/KeyPress and key actions, never to the view's own handling.</summary>
        Protected Overrides Function ProcessKeyEventArgs(ByRef m As Message) As Boolean
            Select Case m.Msg
                Case &H100, &H104
                    _owner.ChildKeyDown(New KeyEventArgs(CType(m.WParam.ToInt32(), Keys) Or ModifierKeys))
                Case &H102, &H106
                    _owner.ChildKeyPress(New KeyPressEventArgs(ChrW(m.WParam.ToInt32())))
            End Select
            Return True
        End Function
    End Class

    ''' <summary>The text box a cell is edited in; its keys go through the grid's KeyDown/KeyPress first.</summary>
    Friend Class EditBox
        Inherits TextBox
        Private ReadOnly _owner As UltraGridBase
        Friend Sub New(ByVal owner As UltraGridBase)
            _owner = owner
            Visible = False
            BorderStyle = BorderStyle.FixedSingle
        End Sub
        Friend Shared Function NavKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Tab, Keys.Enter, Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Escape, Keys.PageDown, Keys.PageUp, Keys.F12
                    Return True
            End Select
            Return False
        End Function
        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return NavKey(keyData) OrElse MyBase.IsInputKey(keyData)
        End Function
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            _owner.ChildKeyDown(e)
        End Sub
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            _owner.ChildKeyPress(e)
        End Sub
    End Class

    ''' <summary>The popup a drop-down column's list opens in; it holds the UltraDropDown's own view while open.</summary>
    Friend Class ListPopup
        Inherits Form
        Friend Sub New()
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            StartPosition = FormStartPosition.Manual
        End Sub
        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property
        Friend Sub ShowList(ByVal dd As UltraDropDownBase, ByVal anchor As Control)
            Controls.Clear()
            Controls.Add(dd.View)
            Dim sz As Size = dd.PreferredDropDownSize
            Size = New Size(If(sz.Width > 0, sz.Width, Math.Max(anchor.Width, 300)), If(sz.Height > 0, sz.Height, 200))
            Location = anchor.PointToScreen(New Point(0, anchor.Height))
            If Not Visible Then Show(anchor.FindForm())
            dd.View.Rebuild()
        End Sub
        Friend Sub HideList(ByVal dd As UltraDropDownBase)
            Hide()
            If dd.View.Parent Is Me Then
                dd.Controls.Add(dd.View)
                dd.Controls.SetChildIndex(dd.View, 1)
            End If
        End Sub
        Friend Sub Refit()
            Invalidate()
        End Sub
    End Class
End Namespace
