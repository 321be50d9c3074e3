' Stand-in for the common part of the Infragistics grid controls (UltraGrid, UltraDropDown, UltraCombo) of the program, written from the program's calls.
' The object model (rows, cells, active cell, edit mode) sits on the bound list's CurrencyManager; a DataGridView (GridView) shows it,
' a TextBox (EditBox) edits the active cell, and every edit, move and event goes through the code paths below.
Namespace Infragistics.Win.UltraWinGrid
    Friend Enum GridEvent
        InitializeRow
        AfterRowInsert
        BeforeCellDeactivate
        AfterCellActivate
        BeforeEnterEditMode
        BeforeExitEditMode
        AfterExitEditMode
        CellChange
        AfterCellListCloseUp
    End Enum

    Partial Public MustInherit Class UltraGridBase
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _layout As UltraGridLayout
        Private ReadOnly _rows As RowsCollection
        Private _dataSource As Object
        Private _ownContext As BindingContext
        Private _boundList As IBindingList
        Private _rowMap As New Dictionary(Of Object, UltraGridRow)
        Private ReadOnly _selRows As New List(Of UltraGridRow)
        Private ReadOnly _filters As New Dictionary(Of UltraGridColumn, String)
        Private _initializing As Boolean
        Private _suppressChange As Boolean
        Private _syncPos As Boolean
        Private _viewPending As Boolean
        Private _popup As ListPopup
        Friend CM As CurrencyManager
        Friend ActiveRowF As UltraGridRow
        Friend ActiveCellF As UltraGridCell
        Friend EditCell As UltraGridCell
        Friend UpdateModeF As UpdateMode
        Friend ReadOnly TemplateRow As UltraGridRow
        Friend ReadOnly View As GridView
        Friend ReadOnly Editor As EditBox
        Friend ReadOnly EditorObject As EmbeddableEditorBase
        Friend ReadOnly FilterPanel As Panel
        ''' <summary>The drop-down list open under the edited cell.</summary>
        Friend ListDropDown As UltraDropDownBase
        ''' <summary>For a drop-down: the grid whose edited cell shows this control's rows as its list.</summary>
        Friend ListOwner As UltraGridBase
        Friend ReadOnly KeyMappings As New GridKeyActionMappingsCollection

        Protected Sub New()
            _layout = New UltraGridLayout(Me)
            _rows = New RowsCollection(Me)
            TemplateRow = New UltraGridRow(Me, Nothing)
            View = New GridView(Me)
            Editor = New EditBox(Me)
            EditorObject = New EmbeddableEditorBase(Editor)
            FilterPanel = New Panel With {.Dock = DockStyle.Top, .Height = 22, .Visible = False}
            Controls.Add(Editor)
            Controls.Add(View)
            Controls.Add(FilterPanel)
            AddHandler Editor.TextChanged, AddressOf Editor_TextChanged
            _layout.Override.Owner = Me
            _layout.Band0.Override.Owner = Me
            Dim n = UltraGridState.None, ie = UltraGridState.InEdit, dd = UltraGridState.IsDroppedDown
            Dim sh = SpecialKeys.Shift, alt = SpecialKeys.Alt, no = SpecialKeys.None
            ' Only these eleven mappings are registered by default, far fewer than UltraGrid's
            ' default table, so keys such as Home, End, Page Up and Page Down run no action in
            ' this stub.
            For Each m In New GridKeyActionMapping() {
                New GridKeyActionMapping(Keys.Tab, UltraGridAction.NextCellByTab, n, n, sh, no),
                New GridKeyActionMapping(Keys.Tab, UltraGridAction.PrevCellByTab, n, n, no, sh),
                New GridKeyActionMapping(Keys.Enter, UltraGridAction.ExitEditMode, n, ie, no, no),
                New GridKeyActionMapping(Keys.Up, UltraGridAction.AboveCell, dd, n, alt, no),
                New GridKeyActionMapping(Keys.Down, UltraGridAction.BelowCell, dd, n, alt, no),
                New GridKeyActionMapping(Keys.Down, UltraGridAction.ToggleDropdown, n, n, no, alt),
                New GridKeyActionMapping(Keys.F4, UltraGridAction.ToggleDropdown, n, n, no, no),
                New GridKeyActionMapping(Keys.Left, UltraGridAction.PrevCellByTab, ie, n, no, no),
                New GridKeyActionMapping(Keys.Right, UltraGridAction.NextCellByTab, ie, n, no, no),
                New GridKeyActionMapping(Keys.F2, UltraGridAction.EnterEditMode, ie, n, no, no),
                New GridKeyActionMapping(Keys.Delete, UltraGridAction.DeleteRows, ie, n, no, no)}
                KeyMappings.Add(m)
            Next
        End Sub

        ''' <summary>Raises the grid event of that kind; only UltraGrid has the events.</summary>
        Friend Overridable Sub Fire(ByVal kind As GridEvent, ByVal e As EventArgs)
        End Sub
        ''' <summary>Whether the active row follows the CurrencyManager position (grids do; drop-down lists keep their pick).</summary>
        Friend Overridable ReadOnly Property FollowsPosition As Boolean
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return _layout
            End Get
        End Property
        Public ReadOnly Property Rows As RowsCollection
            Get
                Return _rows
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            InvalidateView()
        End Sub

#Region "Binding"
        ''' <summary>BindingSource, DataTable, DataView or any IListSource/IBindingList; band 0's columns are built at once.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
                Bind()
            End Set
        End Property

        Friend Sub Bind()
            If _boundList IsNot Nothing Then RemoveHandler _boundList.ListChanged, AddressOf List_Changed
            If CM IsNot Nothing Then RemoveHandler CM.PositionChanged, AddressOf CM_PositionChanged
            _boundList = Nothing
            CM = Nothing
            If _dataSource IsNot Nothing Then
                If TypeOf _dataSource Is ICurrencyManagerProvider Then
                    CM = CType(_dataSource, ICurrencyManagerProvider).CurrencyManager
                Else
                    Dim ctx As BindingContext = BindingContext
                    If ctx Is Nothing Then
                        If _ownContext Is Nothing Then _ownContext = New BindingContext
                        ctx = _ownContext
                    End If
                    CM = CType(ctx(_dataSource), CurrencyManager)
                End If
                _boundList = TryCast(CM.List, IBindingList)
                If _boundList IsNot Nothing Then AddHandler _boundList.ListChanged, AddressOf List_Changed
                AddHandler CM.PositionChanged, AddressOf CM_PositionChanged
                _layout.Band0.BuildColumns(ListBindingHelper.GetListItemProperties(CM.List))
            End If
            SyncRows(True)
            If ListOwner IsNot Nothing Then ListOwner.ListSourceChanged()
        End Sub

        Private Sub List_Changed(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            Select Case e.ListChangedType
                Case ListChangedType.PropertyDescriptorAdded, ListChangedType.PropertyDescriptorChanged, ListChangedType.PropertyDescriptorDeleted
                    _layout.Band0.BuildColumns(ListBindingHelper.GetListItemProperties(CM.List))
                    SyncRows(True)
                Case ListChangedType.ItemChanged
                    If e.NewIndex >= 0 AndAlso e.NewIndex < _rows.Count AndAlso _rows.Count = CM.List.Count AndAlso RowKey(CM.List(e.NewIndex)) Is RowKey(_rows.Items(e.NewIndex).ListObjectF) Then
                        Dim r As UltraGridRow = _rows.Items(e.NewIndex)
                        r.ListObjectF = CM.List(e.NewIndex)
                        If r.InitDone Then FireInitializeRow(r)
                        View.RefreshRow(r)
                    Else
                        SyncRows(False)
                    End If
                Case Else
                    SyncRows(e.ListChangedType = ListChangedType.Reset)
                    ' a row added through the BindingSource (navigator) becomes the current row, as AddNew does on .NET (Mono's keeps the position);
                    ' the edited cell is committed and typing then starts in the new row's first cell
                    Dim drv As DataRowView = If(e.ListChangedType = ListChangedType.ItemAdded AndAlso e.NewIndex < CM.List.Count, TryCast(CM.List(e.NewIndex), DataRowView), Nothing)
                    If FollowsPosition AndAlso drv IsNot Nothing AndAlso drv.IsNew AndAlso CM.Position <> e.NewIndex Then
                        ActivateCell(Nothing)
                        CM.Position = e.NewIndex
                    End If
            End Select
        End Sub

        Private Sub CM_PositionChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _syncPos OrElse Not FollowsPosition Then Return
            Dim p As Integer = CM.Position
            If p >= 0 AndAlso p < _rows.Count AndAlso ActiveRowF IsNot _rows(p) Then
                If ActiveCellF IsNot Nothing Then
                    If EditCell IsNot Nothing Then ExitEdit(True)
                    ActiveCellF = _rows(p).Cells.CellFor(ActiveCellF.Column)
                End If
                ActiveRowF = _rows(p)
                View.ShowCurrent()
            End If
        End Sub

        Private Shared Function RowKey(ByVal item As Object) As Object
            Dim drv As DataRowView = TryCast(item, DataRowView)
            Return If(drv IsNot Nothing, drv.Row, item)
        End Function

        ''' <summary>Re-reads the rows from the bound list (row objects are kept per list item) and redisplays them.</summary>
        Friend Sub SyncRows(ByVal reinitAll As Boolean)
            Dim items As New List(Of UltraGridRow)
            Dim map As New Dictionary(Of Object, UltraGridRow)
            Dim fresh As New HashSet(Of UltraGridRow)
            If CM IsNot Nothing Then
                Dim list As IList = CM.List
                For i As Integer = 0 To list.Count - 1
                    Dim item As Object = list(i)
                    Dim key As Object = RowKey(item)
                    Dim r As UltraGridRow = Nothing
                    If key Is Nothing OrElse map.ContainsKey(key) OrElse Not _rowMap.TryGetValue(key, r) Then
                        r = New UltraGridRow(Me, item)
                        fresh.Add(r)
                    End If
                    r.ListObjectF = item
                    r.IndexF = i
                    items.Add(r)
                    If key IsNot Nothing AndAlso Not map.ContainsKey(key) Then map(key) = r
                Next
            End If
            Dim kept As New HashSet(Of UltraGridRow)(items)
            For Each r As UltraGridRow In _rows.Items
                If Not kept.Contains(r) Then r.IndexF = -1
            Next
            _rows.Items = items
            _rowMap = map
            _selRows.RemoveAll(Function(r) r.IndexF < 0)
            If ActiveRowF IsNot Nothing AndAlso ActiveRowF.IndexF < 0 AndAlso ActiveRowF IsNot TemplateRow Then
                If EditCell IsNot Nothing AndAlso EditCell.Row Is ActiveRowF Then
                    CloseList(False)
                    EditCell = Nothing
                    Editor.Visible = False
                End If
                ActiveRowF = Nothing
                ActiveCellF = Nothing
            End If
            If ActiveRowF Is Nothing AndAlso FollowsPosition AndAlso CM IsNot Nothing AndAlso CM.Position >= 0 AndAlso CM.Position < items.Count Then ActiveRowF = items(CM.Position)
            ApplyFilter(False)
            For Each r As UltraGridRow In items
                If reinitAll OrElse fresh.Contains(r) Then r.InitPending = True
            Next
            InvalidateView()
        End Sub

        ''' <summary>Raises InitializeRow for a row created or re-read since, the first time it is shown or reached through Rows/ActiveRow.</summary>
        Friend Sub EnsureInit(ByVal r As UltraGridRow)
            If r Is Nothing OrElse Not r.InitPending OrElse _initializing Then Return
            r.InitPending = False
            FireInitializeRow(r)
            r.InitDone = True
        End Sub

        Private Sub FireInitializeRow(ByVal r As UltraGridRow)
            ' Rows whose list object is not a DataRowView never get InitializeRow in this stub,
            ' unlike UltraGrid, which raises it for rows bound to any kind of list item.
            If _initializing OrElse Not TypeOf r.ListObjectF Is DataRowView Then Return
            _initializing = True
            Try
                Fire(GridEvent.InitializeRow, New InitializeRowEventArgs(r))
            Finally
                _initializing = False
            End Try
        End Sub

        ''' <summary>Text converted to the column type in the current culture; empty text and Nothing give DBNull.</summary>
        Friend Shared Function ConvertValue(ByVal value As Object, ByVal t As Type) As Object
            If value Is Nothing OrElse IsDBNull(value) OrElse "".Equals(value) Then Return DBNull.Value
            Dim u As Type = If(Nullable.GetUnderlyingType(t), t)
            If u.IsInstanceOfType(value) Then Return value
            If TypeOf value Is String Then
                Dim s As String = CStr(value)
                If u Is GetType(DateTime) Then Return DateTime.Parse(s, Globalization.CultureInfo.CurrentCulture)
                If u Is GetType(Guid) Then Return New Guid(s)
                If u Is GetType(Boolean) Then Return CBool(s)
                If u Is GetType(Object) Then Return s
            End If
            Return Convert.ChangeType(value, u, Globalization.CultureInfo.CurrentCulture)
        End Function

        ''' <summary>Writes the bound field; a value set by code on the edited cell also replaces the editor's text.</summary>
        Friend Sub WriteCell(ByVal cell As UltraGridCell, ByVal value As Object, Optional ByVal fromEditor As Boolean = False)
            Dim lo As Object = cell.Row.ListObjectF
            If lo Is Nothing OrElse cell.Column.Descriptor Is Nothing Then Throw New InvalidOperationException("The cell is not bound to a data row.")
            If UpdateModeF = UpdateMode.OnUpdate AndAlso TypeOf lo Is IEditableObject Then CType(lo, IEditableObject).BeginEdit()
            ' The bound field is set with no BeforeCellUpdate or AfterCellUpdate event around it,
            ' unlike UltraGrid, whose BeforeCellUpdate handlers can cancel the change.
            cell.Column.Descriptor.SetValue(lo, value)
            If cell Is EditCell AndAlso Not fromEditor Then
                _suppressChange = True
                Editor.Text = DisplayText(cell)
                Editor.SelectAll()
                _suppressChange = False
            End If
            View.RefreshRow(cell.Row)
            RowsChanged()
        End Sub

        ''' <summary>Called after the rows or a cell value changed (implemented by the summaries part, if any).</summary>
        Partial Private Sub RowsChanged()
        End Sub

        ''' <summary>The cell's value as shown: DisplayMember text for a drop-down column, else the value's text.</summary>
        Friend Function DisplayText(ByVal cell As UltraGridCell) As String
            Dim v As Object = cell.Value
            Dim dd As UltraDropDownBase = cell.Column.DropDown
            If dd IsNot Nothing AndAlso Not IsDBNull(v) Then
                Dim r As UltraGridRow = dd.FindRowByValue(v)
                If r IsNot Nothing Then v = dd.DisplayValueOf(r)
            End If
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If TypeOf v Is DateTime AndAlso CDate(v).TimeOfDay = TimeSpan.Zero Then Return CDate(v).ToShortDateString()
            Return Convert.ToString(v, Globalization.CultureInfo.CurrentCulture)
        End Function

        ''' <summary>Ends the pending edit of a row so it reaches the bound table.</summary>
        Friend Sub EndRowEdit(ByVal r As UltraGridRow)
            If r.IndexF < 0 Then Return
            If CM IsNot Nothing AndAlso CM.Position = r.IndexF Then
                CM.EndCurrentEdit()
            ElseIf TypeOf r.ListObjectF Is IEditableObject Then
                CType(r.ListObjectF, IEditableObject).EndEdit()
            End If
        End Sub

        ''' <summary>Ends every pending row edit (the rows of an UpdateMode.OnUpdate grid reach the table only here).</summary>
        Friend Sub UpdateDataCore()
            If EditCell IsNot Nothing AndAlso Not ExitEdit(False) Then Return
            For Each r As UltraGridRow In _rows.Items.ToArray()
                Dim drv As DataRowView = TryCast(r.ListObjectF, DataRowView)
                If drv IsNot Nothing AndAlso (drv.IsEdit OrElse drv.IsNew) Then EndRowEdit(r)
            Next
        End Sub
#End Region

#Region "Permissions"
        Private Function Resolve(ByVal band As DefaultableBoolean, ByVal layout As DefaultableBoolean) As Boolean
            If band <> DefaultableBoolean.Default Then Return band = DefaultableBoolean.True
            Return layout <> DefaultableBoolean.False
        End Function
        Friend ReadOnly Property AllowUpdateResolved As Boolean
            Get
                Return Resolve(_layout.Band0.Override.AllowUpdate, _layout.Override.AllowUpdate)
            End Get
        End Property
        Friend ReadOnly Property AllowDeleteResolved As Boolean
            Get
                Return Resolve(_layout.Band0.Override.AllowDelete, _layout.Override.AllowDelete)
            End Get
        End Property
        Friend ReadOnly Property AllowAddNewResolved As AllowAddNew
            Get
                Dim a As AllowAddNew = _layout.Band0.Override.AllowAddNew
                Return If(a <> AllowAddNew.Default, a, _layout.Override.AllowAddNew)
            End Get
        End Property
        Friend ReadOnly Property CanAddNew As Boolean
            Get
                Dim a As AllowAddNew = AllowAddNewResolved
                Return a = AllowAddNew.Yes OrElse a = AllowAddNew.TemplateOnBottom OrElse a = AllowAddNew.FixedAddRowOnTop
            End Get
        End Property
        Friend ReadOnly Property ShowTemplate As Boolean
            Get
                Dim a As AllowAddNew = AllowAddNewResolved
                Return CM IsNot Nothing AndAlso (a = AllowAddNew.TemplateOnBottom OrElse a = AllowAddNew.FixedAddRowOnTop)
            End Get
        End Property
        Friend ReadOnly Property FilterRowOn As Boolean
            Get
                Return _layout.Override.AllowRowFiltering = DefaultableBoolean.True AndAlso _layout.Override.FilterUIType = FilterUIType.FilterRow
            End Get
        End Property
#End Region

#Region "Activation and edit mode"
        Public Property ActiveRow As UltraGridRow
            Get
                EnsureInit(ActiveRowF)
                Return ActiveRowF
            End Get
            Set(ByVal value As UltraGridRow)
                If value Is ActiveRowF Then Return
                If ActiveCellF IsNot Nothing AndAlso Not ActivateCell(Nothing) Then Return
                SetActiveRowCore(value)
                View.ShowCurrent()
            End Set
        End Property

        Friend Function SetActiveRowCore(ByVal row As UltraGridRow) As Boolean
            If row Is ActiveRowF Then Return True
            If row IsNot Nothing AndAlso row.IndexF >= 0 AndAlso CM IsNot Nothing AndAlso CM.Position <> row.IndexF Then
                _syncPos = True
                Try
                    CM.Position = row.IndexF
                Catch ex As Exception
                    ShowError("DataErrorRowUpdateUnableToUpdateRow", "Unable to update the row: " & ex.Message)
                    Return False
                Finally
                    _syncPos = False
                End Try
            End If
            If ActiveCellF IsNot Nothing AndAlso ActiveCellF.Row IsNot row Then ActiveCellF = Nothing
            ActiveRowF = row
            Return True
        End Function

        ''' <summary>Makes cell the active cell: leaves edit mode, raises BeforeCellDeactivate (cancelable) and AfterCellActivate.</summary>
        Friend Function ActivateCell(ByVal cell As UltraGridCell) As Boolean
            If cell Is ActiveCellF Then Return True
            If EditCell IsNot Nothing AndAlso Not ExitEdit(False) Then Return False
            If ActiveCellF IsNot Nothing Then
                Dim e As New CancelableCellEventArgs(ActiveCellF)
                Fire(GridEvent.BeforeCellDeactivate, e)
                If e.Cancel Then Return False
            End If
            If cell IsNot Nothing AndAlso Not SetActiveRowCore(cell.Row) Then Return False
            ActiveCellF = cell
            View.ShowCurrent()
            If cell IsNot Nothing Then Fire(GridEvent.AfterCellActivate, EventArgs.Empty)
            Return True
        End Function

        Friend Function VisibleColumns() As List(Of UltraGridColumn)
            Dim l As New List(Of UltraGridColumn)
            For Each c As UltraGridColumn In _layout.Band0.Columns.Items
                If Not c.Hidden Then l.Add(c)
            Next
            Return l.OrderBy(Function(c) c.Header.VisiblePosition).ThenBy(Function(c) c.Index).ToList()
        End Function

        Private Function MoveCell(ByVal dx As Integer, ByVal dy As Integer) As Boolean
            Dim cols As List(Of UltraGridColumn) = VisibleColumns()
            Dim rows As List(Of UltraGridRow) = _rows.Items.Where(Function(r) Not r.FilteredOut).ToList()
            If cols.Count = 0 Then Return False
            Dim cur As UltraGridCell = ActiveCellF
            If cur Is Nothing Then
                Dim r As UltraGridRow = If(ActiveRowF IsNot Nothing AndAlso ActiveRowF.IndexF >= 0, ActiveRowF, rows.FirstOrDefault())
                If r Is Nothing AndAlso ShowTemplate Then r = TemplateRow
                Return r IsNot Nothing AndAlso ActivateCell(r.Cells.CellFor(cols(0)))
            End If
            Dim ci As Integer = Math.Max(0, cols.IndexOf(cur.Column))
            Dim ri As Integer = rows.IndexOf(cur.Row)
            If ri < 0 Then ri = rows.Count
            If dy <> 0 Then
                ri += dy
            Else
                ci += dx
                If ci >= cols.Count Then ci = 0 : ri += 1
                If ci < 0 Then ci = cols.Count - 1 : ri -= 1
            End If
            If ri < 0 OrElse ri >= rows.Count Then Return False
            Return ActivateCell(rows(ri).Cells.CellFor(cols(ci)))
        End Function

        Friend Function EnterEdit(ByVal drop As Boolean) As Boolean
            Dim c As UltraGridCell = ActiveCellF
            If c Is Nothing Then Return False
            If EditCell Is c Then
                If drop AndAlso ListDropDown Is Nothing Then OpenList()
                Return True
            End If
            If c.Row Is TemplateRow Then
                If Not CanAddNew OrElse Not AllowUpdateResolved Then Return False
                Dim nr As UltraGridRow = AddNewRow()
                If nr Is Nothing OrElse Not ActivateCell(nr.Cells.CellFor(c.Column)) Then Return False
                Return EnterEdit(drop)
            End If
            If Not c.CanEnterEditMode Then Return False
            Dim e As New CancelEventArgs
            Fire(GridEvent.BeforeEnterEditMode, e)
            If e.Cancel OrElse ActiveCellF IsNot c Then Return False
            If EditCell Is c Then Return True
            EditCell = c
            _suppressChange = True
            Editor.Text = DisplayText(c)
            _suppressChange = False
            Editor.SelectAll()
            View.PlaceEditor()
            If drop Then OpenList()
            Return True
        End Function

        Private Function ParseText(ByVal c As UltraGridCell, ByVal text As String) As Object
            Dim dd As UltraDropDownBase = c.Column.DropDown
            If dd IsNot Nothing AndAlso text <> "" Then
                Dim r As UltraGridRow = dd.FindRowByText(text)
                If r IsNot Nothing Then Return ConvertValue(dd.ValueOf(r), c.Column.DataType)
            End If
            Return ConvertValue(text, c.Column.DataType)
        End Function

        Private Function TryWrite(ByVal c As UltraGridCell, ByVal v As Object, ByVal quiet As Boolean) As Boolean
            Try
                WriteCell(c, v, True)
                Return True
            Catch ex As Exception
                If Not quiet Then ShowError("DataErrorCellUpdateUnableToUpdateValue", "Unable to update the data value: " & ex.Message)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' The message box comes up at once with no Error event raised first, unlike UltraGrid,
        ''' whose Error handlers can cancel the built-in message.
        ''' </summary>
        Friend Sub ShowError(ByVal key As String, ByVal fallback As String)
            Dim rc As Infragistics.Shared.ResourceCustomizer = Resources.Customizer
            MessageBox.Show(rc.GetString(key, fallback), rc.GetString("DataErrorMessageTitle", "Data Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>Leaves edit mode. Unless cancelling, the editor text is converted and written to the cell first;
        ''' BeforeExitEditMode sees the new value, and its Cancel restores the old value and keeps the editor open.</summary>
        Friend Function ExitEdit(ByVal cancel As Boolean) As Boolean
            Dim c As UltraGridCell = EditCell
            If c Is Nothing Then Return True
            If ListDropDown IsNot Nothing Then CloseList(True)
            If EditCell IsNot c Then Return True
            If Not cancel Then
                Dim newV As Object
                Try
                    newV = ParseText(c, Editor.Text)
                Catch ex As Exception
                    ShowError("DataErrorCellUpdateUnableToConvert", "Unable to convert the value to the column's type.")
                    Return False
                End Try
                Dim oldV As Object = c.Value
                Dim changed As Boolean = Not Object.Equals(oldV, newV)
                ' The new value is written before BeforeExitEditMode is raised, so a handler
                ' reading the cell's Value gets the edited value; on UltraGrid the cell still
                ' holds its old Value at that point and the edited text is read from Text.
                If changed AndAlso Not TryWrite(c, newV, False) Then Return False
                Dim e As New BeforeExitEditModeEventArgs
                Fire(GridEvent.BeforeExitEditMode, e)
                If e.Cancel Then
                    If changed Then TryWrite(c, oldV, True)
                    Return False
                End If
            End If
            If EditCell IsNot c Then Return True
            EditCell = Nothing
            Dim hadFocus As Boolean = Editor.Focused
            Editor.Visible = False
            If hadFocus Then View.Focus()
            View.RefreshRow(c.Row)
            Fire(GridEvent.AfterExitEditMode, EventArgs.Empty)
            Return True
        End Function

        Private Sub Editor_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _suppressChange OrElse EditCell Is Nothing Then Return
            If ListDropDown IsNot Nothing Then
                ListDropDown.ActiveRowF = ListDropDown.FindRowByText(Editor.Text)
                ListDropDown.View.ShowCurrent()
            End If
            Fire(GridEvent.CellChange, New CellEventArgs(EditCell))
        End Sub

        Private Function CommitRowCore() As Boolean
            If EditCell IsNot Nothing Then
                Try
                    Dim v As Object = ParseText(EditCell, Editor.Text)
                    If Not Object.Equals(v, EditCell.Value) Then WriteCell(EditCell, v, True)
                Catch ex As Exception
                    ' text that does not convert yet stays in the editor only
                End Try
            End If
            If ActiveRowF Is Nothing OrElse ActiveRowF.IndexF < 0 Then Return False
            Try
                EndRowEdit(ActiveRowF)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Friend Function DoAction(ByVal action As UltraGridAction) As Boolean
            Select Case action
                Case UltraGridAction.ActivateCell
                    If ActiveCellF IsNot Nothing Then Return True
                    Return MoveCell(0, 0)
                Case UltraGridAction.EnterEditMode
                    Return EnterEdit(False)
                Case UltraGridAction.EnterEditModeAndDropdown
                    Return EnterEdit(True)
                Case UltraGridAction.ExitEditMode
                    Return ExitEdit(False)
                Case UltraGridAction.NextCellByTab
                    Return MoveCell(1, 0)
                Case UltraGridAction.PrevCellByTab
                    Return MoveCell(-1, 0)
                Case UltraGridAction.AboveCell
                    Return MoveCell(0, -1)
                Case UltraGridAction.BelowCell
                    Return MoveCell(0, 1)
                Case UltraGridAction.CommitRow
                    Return CommitRowCore()
                Case UltraGridAction.DeleteRows
                    Dim l As New List(Of UltraGridRow)(_selRows)
                    If l.Count = 0 AndAlso ActiveRowF IsNot Nothing Then l.Add(ActiveRowF)
                    Return DeleteRowsCore(l)
                Case UltraGridAction.ToggleDropdown
                    If ListDropDown IsNot Nothing Then
                        CloseList(True)
                        Return True
                    End If
                    Return EnterEdit(True) AndAlso ListDropDown IsNot Nothing
            End Select
            ' Any action not listed above does nothing and returns False in this stub, while
            ' UltraGrid also carries out the others, such as FirstRowInBand or PageDownRow.
            Return False
        End Function
#End Region

#Region "Adding and deleting"
        ''' <summary>Adds a row to the bound list; it becomes the last row and the active row, and AfterRowInsert is raised.</summary>
        Friend Function AddNewRow() As UltraGridRow
            If CM Is Nothing Then Throw New InvalidOperationException("The grid has no data source.")
            If Not CanAddNew Then Throw New InvalidOperationException("AllowAddNew does not allow adding rows.")
            If ActiveCellF IsNot Nothing AndAlso Not ActivateCell(Nothing) Then Return Nothing
            Dim bs As BindingSource = TryCast(_dataSource, BindingSource)
            Dim item As Object
            If bs IsNot Nothing Then
                item = bs.AddNew()
            Else
                CM.AddNew()
                item = CM.Current
            End If
            SyncRows(False)
            Dim r As UltraGridRow = Nothing
            If Not _rowMap.TryGetValue(RowKey(item), r) Then r = _rows(_rows.Count - 1)
            SetActiveRowCore(r)
            EnsureInit(r)
            Fire(GridEvent.AfterRowInsert, New RowEventArgs(r))
            View.RefreshRow(r)
            View.ShowCurrent()
            Return r
        End Function

        ''' <summary>Deletes rows from the bound list after the delete prompt (Resources.Customizer's DeleteSingleRowPrompt /
        ''' DeleteMultipleRowsPrompt, shown with MessageBox.Show, Yes deletes). Honours AllowDelete.</summary>
        Friend Function DeleteRowsCore(ByVal rows As List(Of UltraGridRow)) As Boolean
            rows.RemoveAll(Function(r) r.IndexF < 0 OrElse r.Grid IsNot Me)
            If rows.Count = 0 OrElse Not AllowDeleteResolved Then Return False
            If EditCell IsNot Nothing AndAlso rows.Contains(EditCell.Row) Then ExitEdit(True)
            Dim rc As Infragistics.Shared.ResourceCustomizer = Resources.Customizer
            Dim one As Boolean = rows.Count = 1
            Dim text As String = If(one, rc.GetString("DeleteSingleRowPrompt", "You have selected 1 row for deletion. Choose Yes to delete the row or No to exit."),
                                    rc.GetString("DeleteMultipleRowsPrompt", "You have selected {0} rows for deletion. Choose Yes to delete the rows or No to exit."))
            Dim title As String = If(one, rc.GetString("DeleteSingleRowMessageTitle", "Delete Row"), rc.GetString("DeleteRowsMessageTitle", "Delete Rows"))
            ' No BeforeRowsDeleted event is raised before this prompt, unlike UltraGrid, whose
            ' handlers can cancel the delete or turn the prompt off.
            If MessageBox.Show(text.Replace("{0}", rows.Count.ToString()), title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return False
            ' a key's KeyPress handled while the prompt was up may have put a cell of these rows back into edit mode
            If EditCell IsNot Nothing AndAlso rows.Contains(EditCell.Row) Then ExitEdit(True)
            For Each r As UltraGridRow In rows
                If ActiveRowF Is r Then
                    ActiveCellF = Nothing
                    ActiveRowF = Nothing
                End If
                Dim drv As DataRowView = TryCast(r.ListObjectF, DataRowView)
                If drv Is Nothing Then
                    CM.List.Remove(r.ListObjectF)
                ElseIf drv.IsNew Then
                    drv.CancelEdit()
                Else
                    If drv.IsEdit Then drv.EndEdit()
                    drv.Delete()
                End If
            Next
            _selRows.Clear()
            SyncRows(False)
            Return True
        End Function

        Friend Function SelectedRowList() As List(Of UltraGridRow)
            Return _selRows
        End Function
        Friend Function SelectedCellList() As List(Of UltraGridCell)
            Return View.SelectedGridCells()
        End Function
        Friend Sub SetSelectedRows(ByVal rows As IEnumerable(Of UltraGridRow))
            _selRows.Clear()
            _selRows.AddRange(rows.Where(Function(r) r.IndexF >= 0).OrderBy(Function(r) r.IndexF))
        End Sub
#End Region

#Region "Drop-down list"
        Friend ReadOnly Property ListOpen As Boolean
            Get
                Return ListDropDown IsNot Nothing
            End Get
        End Property

        Private Sub OpenList()
            Dim dd As UltraDropDownBase = If(EditCell Is Nothing, Nothing, EditCell.Column.DropDown)
            If dd Is Nothing Then Return
            ListDropDown = dd
            dd.ListOwner = Me
            dd.ActiveRowF = dd.FindRowByValue(EditCell.Value)
            If IsHandleCreated AndAlso Visible Then
                If _popup Is Nothing Then _popup = New ListPopup
                Dim focus As Boolean = ContainsFocus
                _popup.ShowList(dd, Editor)
                If focus Then FocusEditor()
            End If
        End Sub

        ''' <summary>Closes the open list; AfterCellListCloseUp is raised when fire is set.</summary>
        Friend Sub CloseList(ByVal raise As Boolean)
            Dim dd As UltraDropDownBase = ListDropDown
            If dd Is Nothing Then Return
            ListDropDown = Nothing
            dd.ListOwner = Nothing
            Dim focus As Boolean = _popup IsNot Nothing AndAlso _popup.ContainsFocus
            If _popup IsNot Nothing Then _popup.HideList(dd)
            If focus Then FocusEditor()
            If raise AndAlso EditCell IsNot Nothing Then Fire(GridEvent.AfterCellListCloseUp, New CellEventArgs(EditCell))
        End Sub

        ''' <summary>Gives the keyboard back to the grid (the editor while a cell is edited) after the list had it.</summary>
        Private Sub FocusEditor()
            Dim f As Form = FindForm()
            If f IsNot Nothing AndAlso Form.ActiveForm IsNot f Then f.Activate()
            If EditCell IsNot Nothing AndAlso Editor.Visible Then Editor.Focus() Else View.Focus()
        End Sub

        ''' <summary>A row picked from the open list: the cell gets its ValueMember and shows its DisplayMember.</summary>
        Friend Sub PickListRow(ByVal r As UltraGridRow, ByVal close As Boolean)
            Dim dd As UltraDropDownBase = ListDropDown
            If dd Is Nothing OrElse EditCell Is Nothing OrElse r Is Nothing Then Return
            dd.ActiveRowF = r
            _suppressChange = True
            Editor.Text = Convert.ToString(dd.DisplayValueOf(r))
            Editor.SelectAll()
            _suppressChange = False
            Try
                Dim v As Object = ConvertValue(dd.ValueOf(r), EditCell.Column.DataType)
                If Not Object.Equals(v, EditCell.Value) Then TryWrite(EditCell, v, False)
            Catch ex As Exception
                ShowError("DataErrorCellUpdateUnableToConvert", "Unable to convert the value to the column's type.")
            End Try
            If close Then CloseList(True)
        End Sub

        Private Sub MoveListSelection(ByVal d As Integer)
            Dim dd As UltraDropDownBase = ListDropDown
            Dim rows As List(Of UltraGridRow) = dd.Rows.Items
            If rows.Count = 0 Then Return
            Dim i As Integer = If(dd.ActiveRowF Is Nothing, -1, rows.IndexOf(dd.ActiveRowF)) + d
            PickListRow(rows(Math.Max(0, Math.Min(rows.Count - 1, i))), False)
            dd.View.ShowCurrent()
        End Sub

        ''' <summary>Called on the grid showing a drop-down whose data source was swapped while its list is open.</summary>
        Friend Sub RepositionList()
            If _popup IsNot Nothing AndAlso _popup.Visible Then _popup.Location = Editor.PointToScreen(New Point(0, Editor.Height))
        End Sub

        Friend Sub ListSourceChanged()
            If _popup IsNot Nothing AndAlso ListDropDown IsNot Nothing Then _popup.Refit()
        End Sub
#End Region

#Region "Filter row"
        Friend Sub SetFilter(ByVal column As UltraGridColumn, ByVal text As String)
            _filters(column) = text
            ApplyFilter(True)
        End Sub

        Friend Sub ApplyFilter(ByVal refresh As Boolean)
            Dim active As Boolean = FilterRowOn
            For Each r As UltraGridRow In _rows.Items
                r.FilteredOut = active AndAlso Not PassesFilter(r)
            Next
            If refresh Then InvalidateView()
        End Sub

        Private Function PassesFilter(ByVal r As UltraGridRow) As Boolean
            For Each kv As KeyValuePair(Of UltraGridColumn, String) In _filters
                If String.IsNullOrEmpty(kv.Value) OrElse kv.Key.Band Is Nothing OrElse Not _layout.Band0.Columns.Items.Contains(kv.Key) Then Continue For
                Dim cell As UltraGridCell = r.Cells.CellFor(kv.Key)
                Dim text As String = DisplayText(cell)
                Dim op As FilterOperatorDefaultValue = kv.Key.FilterOperatorDefaultValue
                If op = FilterOperatorDefaultValue.Default Then op = _layout.Override.FilterOperatorDefaultValue
                ' Only the Equals operator is told apart; every other operator, StartsWith and
                ' LessThan included, becomes a case-insensitive contains test on the shown text,
                ' unlike UltraGrid, which applies each operator as named.
                If op = FilterOperatorDefaultValue.Equals Then
                    Dim match As Boolean
                    Try
                        match = kv.Key.DataType IsNot GetType(String) AndAlso Object.Equals(cell.Value, ConvertValue(kv.Value, kv.Key.DataType))
                    Catch ex As Exception
                        match = False
                    End Try
                    If Not match AndAlso Not String.Equals(text, kv.Value, StringComparison.CurrentCultureIgnoreCase) Then Return False
                ElseIf text.IndexOf(kv.Value, StringComparison.CurrentCultureIgnoreCase) < 0 Then
                    Return False
                End If
            Next
            Return True
        End Function

        ''' <summary>Shows one filter box per visible column above the rows while the filter row is on.</summary>
        Private Sub EnsureFilterRow()
            Dim cols As List(Of UltraGridColumn) = VisibleColumns()
            Dim show As Boolean = FilterRowOn AndAlso cols.Count > 0
            FilterPanel.Visible = show
            If Not show Then Return
            Dim have As New List(Of UltraGridColumn)
            For Each b As Control In FilterPanel.Controls
                have.Add(CType(b.Tag, UltraGridColumn))
            Next
            If have.SequenceEqual(cols) Then
                View.AlignFilterBoxes()
                Return
            End If
            FilterPanel.Controls.Clear()
            For Each c As UltraGridColumn In cols
                Dim col As UltraGridColumn = c
                Dim tb As New TextBox With {.Name = "Filter_" & c.Key, .Tag = c}
                If _filters.ContainsKey(c) Then tb.Text = _filters(c)
                AddHandler tb.TextChanged, Sub(s, e) SetFilter(col, CType(s, TextBox).Text)
                FilterPanel.Controls.Add(tb)
            Next
            View.AlignFilterBoxes()
        End Sub
#End Region

#Region "Display and keyboard"
        ''' <summary>Redisplays the rows and columns (at once for the filter row; the rows on the next message-loop turn).</summary>
        Friend Sub InvalidateView()
            EnsureFilterRow()
            RowsChanged()
            If Not View.IsHandleCreated OrElse _viewPending Then Return
            _viewPending = True
            View.BeginInvoke(New MethodInvoker(AddressOf RebuildNow))
        End Sub
        Private Sub RebuildNow()
            _viewPending = False
            View.Rebuild()
        End Sub
        Friend Sub AutoResizeView()
            If View.IsHandleCreated Then View.AutoResizeColumns()
        End Sub
        Friend Sub ScrollIntoView(ByVal row As UltraGridRow)
            View.ScrollTo(row)
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return EditBox.NavKey(keyData) OrElse MyBase.IsInputKey(keyData)
        End Function

        ''' <summary>The grid's context menu opens on its rows too.</summary>
        Protected Overrides Sub OnContextMenuStripChanged(ByVal e As EventArgs)
            MyBase.OnContextMenuStripChanged(e)
            View.ContextMenuStrip = ContextMenuStrip
        End Sub

        ''' <summary>Focus moving to another control of the form ends the cell's edit mode and, unless UpdateMode is OnUpdate, commits the active row.</summary>
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            If EditCell IsNot Nothing AndAlso Not ExitEdit(False) Then Return
            ' Every mode except OnUpdate commits the active row when focus leaves, so OnRowChange
            ' and OnCellChange behave here like UltraGrid's OnRowChangeOrLostFocus and
            ' OnCellChangeOrLostFocus.
            If UpdateModeF = UpdateMode.OnUpdate OrElse ActiveRowF Is Nothing Then Return
            Try
                EndRowEdit(ActiveRowF)
            Catch ex As Exception
                ShowError("DataErrorRowUpdateUnableToUpdateRow", "Unable to update the row: " & ex.Message)
            End Try
        End Sub

        ''' <summary>The grid's KeyDown is raised first (also while a cell is edited); unless a handler sets Handled, the key's mapped action runs.
        ''' A key reaching a grid with no active cell first activates the active row's first cell (the add-row's on an empty grid).</summary>
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If ActiveCellF Is Nothing AndAlso FollowsPosition Then MoveCell(0, 0)
            MyBase.OnKeyDown(e)
            If Not e.Handled Then e.Handled = DefaultKeyDown(e)
        End Sub
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Not e.Handled Then DefaultKeyPress(e)
        End Sub
        Friend Sub ChildKeyDown(ByVal e As KeyEventArgs)
            If ListOwner IsNot Nothing Then
                ListOwner.ChildKeyDown(e)
            Else
                OnKeyDown(e)
            End If
        End Sub
        Friend Sub ChildKeyPress(ByVal e As KeyPressEventArgs)
            If ListOwner IsNot Nothing Then
                ListOwner.ChildKeyPress(e)
            Else
                OnKeyPress(e)
            End If
            e.Handled = True
        End Sub

        Friend Overridable Function DefaultKeyDown(ByVal e As KeyEventArgs) As Boolean
            If ListDropDown IsNot Nothing AndAlso Not e.Alt Then
                Select Case e.KeyCode
                    Case Keys.Up, Keys.Down
                        MoveListSelection(If(e.KeyCode = Keys.Up, -1, 1))
                        Return True
                    Case Keys.Enter
                        If ListDropDown.ActiveRowF IsNot Nothing Then PickListRow(ListDropDown.ActiveRowF, True) Else CloseList(True)
                        Return True
                    Case Keys.Escape
                        CloseList(True)
                        Return True
                End Select
            End If
            Dim state As UltraGridState = If(EditCell IsNot Nothing, UltraGridState.InEdit, UltraGridState.None) Or If(ListDropDown IsNot Nothing, UltraGridState.IsDroppedDown, UltraGridState.None)
            Dim special As SpecialKeys = If(e.Shift, SpecialKeys.Shift, SpecialKeys.None) Or If(e.Control, SpecialKeys.Ctrl, SpecialKeys.None) Or If(e.Alt, SpecialKeys.Alt, SpecialKeys.None)
            For i As Integer = KeyMappings.Items.Count - 1 To 0 Step -1
                Dim m As GridKeyActionMapping = KeyMappings.Items(i)
                If m.KeyCode = e.KeyCode AndAlso (state And m.StateRequired) = m.StateRequired AndAlso (state And m.StateDisallowed) = 0 AndAlso
                   (special And m.SpecialKeysRequired) = m.SpecialKeysRequired AndAlso (special And m.SpecialKeysDisallowed) = 0 Then
                    DoAction(m.ActionCode)
                    Return True
                End If
            Next
            If e.KeyCode = Keys.Escape AndAlso EditCell IsNot Nothing Then Return ExitEdit(True)
            Return False
        End Function

        Friend Overridable Sub DefaultKeyPress(ByVal e As KeyPressEventArgs)
            Dim ch As Char = e.KeyChar
            If EditCell Is Nothing Then
                If Char.IsControl(ch) OrElse Not EnterEdit(False) Then Return
                Editor.SelectAll()
            End If
            If ch = ChrW(8) Then
                If Editor.SelectionLength = 0 AndAlso Editor.SelectionStart > 0 Then
                    Editor.SelectionStart -= 1
                    Editor.SelectionLength = 1
                End If
                Editor.SelectedText = ""
            ElseIf Not Char.IsControl(ch) Then
                Editor.SelectedText = ch.ToString()
            End If
            e.Handled = True
        End Sub

        ''' <summary>A click on a cell makes it active and starts editing it (the template row starts a new row).</summary>
        Friend Overridable Sub UserClickCell(ByVal cell As UltraGridCell)
            If ListOwner IsNot Nothing Then
                ListOwner.PickListRow(cell.Row, True)
                Return
            End If
            If Not ContainsFocus Then View.Focus() ' the click takes the keyboard to this grid
            If ActivateCell(cell) AndAlso ActiveCellF Is cell Then EnterEdit(False)
            View.ShowCurrent()
        End Sub
#End Region
    End Class
End Namespace
