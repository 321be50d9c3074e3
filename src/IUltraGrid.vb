Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Namespace Grid
''' <summary>
''' V1.0: giữ lại tất cả những thuộc tính của ultragrid và bổ sung công cụ phục vụ công tác nhập liệu
''' điểm nâng cấp của lớp này là giữ lại được tất cả những thuộc tính của ultragrid
''' Tạo ra được chức năng nhập liệu nhanh : khi nhập liệu được với F2
''' Tạo ra được chức năng nhập liệu từ đầu ở dòng mới: khi nhập liệu được với F1
''' Xây dựng được Ultragridwithdropdown có chức năng phục vụ nhập liệu nhanh
''' Fix việc chuyển ô liên tục từ 4 hướng
''' </summary>
''' <remarks>controlbase</remarks>
Partial Public Class IUltraGrid
    Inherits UltraGrid

    ''' <summary>
    ''' Set by setIUltraDropDownFilter and read by setThemIUltraDropDown(iudd, dt). While
    ''' sColumnFilter is Nothing, the dropdown is registered with its whole table. Once set, the
    ''' pair applies to every later registration through that overload.
    ''' </summary>
    Dim sColumnFilter As String = Nothing
    Dim sValueFilter As String = Nothing

    Dim flagKeyShift As Boolean = False
    Private flagSave As Boolean = True
    ''' <summary>
    ''' Changed only by setReadonly and read through getIsReadonly. getKeyDown skips its stop-cell
    ''' checks while it is True. setFocusCell and setFocusCellNotNew do nothing when the grid they
    ''' work on reports True.
    ''' </summary>
    Private flagReadOnly As Boolean = False
    ''' <summary>
    ''' Supplied by setUltraComboEditor. getThoat and the Thoat menu item both close its
    ''' editor-button dropdowns, but only the menu handler catches the failure when no editor was
    ''' supplied.
    ''' </summary>
    Private uce As UltraComboEditor
    Private iudd As IUltraDropDown
    Private idt As DataTable
    ''' <summary>
    ''' Set by setChoPhepLuuXongKhongThemDong. When True, a successful getRefresh or a confirmed
    ''' getLuu turns AllowAddNew off afterwards.
    ''' </summary>
    Private LuuXongKhongChoThemDongFlag As Boolean = False
    ''' <summary>
    ''' False until setCapNhatDuLieuTucThoi is called. While True, every edit that ends with a
    ''' changed value triggers getLuuNgam through setAfterExitEditMode.
    ''' </summary>
    Private AfterExitEditModeOn As Boolean = False
    ''' <summary>
    ''' Captured in BeforeEnterEditMode and reset to Nothing by setAfterExitEditMode after its
    ''' comparison. When immediate saving is off, it is simply overwritten at the next edit.
    ''' </summary>
    Private origCellVal As Object = Nothing
    ''' <summary>
    ''' Checked by setAfterCellListCloseUp. setOffAfterCellListCloseUp stops columns from being
    ''' copied from the dropdown into the row when a list closes.
    ''' </summary>
    Private AfterCellListCloseUpOn As Boolean = True
    ''' <summary>
    ''' When False, getKeyDown does nothing and returns the default False. Because KeyDownFlag
    ''' records that result, quick search also stays off.
    ''' </summary>
    Private KeyDownOn As Boolean = True
    ''' <summary>
    ''' Holds the result of the last getKeyDown call. setCellChange and setTimKiemShift filter a
    ''' dropdown only while it is True. getKeyDown returns False for Up and Down, for a jump to
    ''' another grid and while disabled, so arrowing through an open list does not refilter it.
    ''' </summary>
    Private KeyDownFlag As Boolean
    ''' <summary>
    ''' Column keys added by setCotKhongXoXuong. After Enter, Tab or PageDown moves into one of
    ''' these columns, edit mode starts without opening the list. Duplicate entries change nothing,
    ''' because only Contains reads the list.
    ''' </summary>
    Private KeyDownLst As New ArrayList
    ''' <summary>
    ''' The grid that receives focus when a stop cell is reached. KeyDownCellStop and
    ''' KeyDownCellNotNewStop share it, so whichever setter ran last decides the target for both.
    ''' setFocusCell() and setFocusCellNotNew need it to be set before they run.
    ''' </summary>
    Private KeyDownUltraGridNext As IUltraGrid = Nothing
    ''' <summary>
    ''' Column key in this grid. Pressing Enter, Tab or PageDown while this column is active adds a
    ''' new row in KeyDownUltraGridNext and moves there instead of to the next cell.
    ''' </summary>
    Private KeyDownCellStop As String = Nothing
    ''' <summary>
    ''' Works like KeyDownCellStop, but the jump lands on the target grid's current active row
    ''' instead of a new one. KeyDownCellStop is checked first when both name the active column.
    ''' </summary>
    Private KeyDownCellNotNewStop As String = Nothing
    ''' <summary>
    ''' Records the dropdown that setAfterCellActivate last opened and rebound to its registered
    ''' table.
    ''' </summary>
    Private udd As UltraDropDown
    ''' <summary>
    ''' Rebuilt for each row by setInitializeRow. rowError is cleared at the start of each call, so
    ''' only marks from the current row reach its RowError. cellError is just the text written for
    ''' the column being checked.
    ''' </summary>
    Private rowError As String = ""
    Private cellError As String = ""
    ''' <summary>
    ''' Shared by setInitializeRow and setAfterRowInsert; it holds whichever column name was set
    ''' last.
    ''' </summary>
    Private stencot As String = ""

#Region "Data"
    ''' <summary>
    ''' The table that is validated, refilled, saved and copied from. setInitializeRow,
    ''' setAfterRowInsert, setBeforeCellDeactivate, setTimKiemTheoShift() and the layout-loading
    ''' menu items read it directly.
    ''' </summary>
    Private dataTable As DataTable
    ''' <summary>
    ''' Used for position, filtering and EndEdit/CancelEdit around saves. getRefresh and getXoa read
    ''' Position so they can restore the selected index.
    ''' </summary>
    Private binding As BindingSource
    ''' <summary>
    ''' Typed Object, so adapter.fill and adapter.Update are late-bound calls resolved at run time.
    ''' Any object that exposes Fill(DataTable) and Update(DataTable) fits.
    ''' </summary>
    Private adapter As Object
    ''' <summary>
    ''' Only HasChanges and RejectChanges are used. They decide whether a save is needed and drop
    ''' edits the user declines to save.
    ''' </summary>
    Private dataset As DataSet
#End Region

    ''' <summary>
    ''' Column keys from setCotBatLoi that must not hold DBNull, whatever the DataColumn's
    ''' AllowDBNull says. setInitializeRow marks them and setBeforeCellDeactivate refuses to leave
    ''' them empty.
    ''' </summary>
    Private InitializeRowlstLoi As New ArrayList
    ''' <summary>
    ''' Column keys from setThemCotUnique. setBeforeCellDeactivate rejects a value that its two
    ''' lookups report as already present. For these columns it skips the null and dropdown checks.
    ''' </summary>
    Private lstUnique As New ArrayList
    ''' <summary>
    ''' Column keys whose dropdown is filtered only when Shift is pressed, not on each keystroke.
    ''' setCellChange skips them, and getKeyDown runs setTimKiemShift for them.
    ''' </summary>
    Private lstSearchShift As New ArrayList
    Private lstCellDropDown As New ArrayList
    ''' <summary>
    ''' Registry of dropdown columns. setThemIUltraDropDown adds entries, and the key, activate,
    ''' change, exit and close-up handlers look for the entry whose getCell equals the active column
    ''' key.
    ''' </summary>
    Private obj As New ObjUtils

    ''' <summary>
    ''' Default cell values keyed by column name. setMacDinh fills it and setAfterRowInsert copies
    ''' the values into each inserted row.
    ''' </summary>
    Private htMacDinh As New Hashtable
    Private htAfterCellListCloseUp As New Hashtable

    ''' <summary>
    ''' InitializeComponent runs before setTuyBienUltraGrid. The Customizer used there is reached
    ''' through the Resources type, not this instance, so its strings apply to the library as a
    ''' whole and each new grid sets them again.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        setTuyBienUltraGrid()
    End Sub

    ''' <summary>
    ''' Replaces an existing entry, so the last value given for a key wins. setAfterRowInsert
    ''' compares keys with column names, so the key should be the DataTable column name as a string.
    ''' </summary>
    Public Sub setMacDinh(ByVal key As Object, ByVal value As Object)
        If htMacDinh.ContainsKey(key) Then
            htMacDinh.Remove(key)
            htMacDinh.Add(key, value)
        Else
            htMacDinh.Add(key, value)
        End If
    End Sub

    ''' <summary>
    ''' Thêm Iultradropdown vào ultragrid,Iultradropdown có chức năng tìm kiếm nhanh theo dữ liệu đầu vào truyền bởi select đã cover được dữ liệu phân tầng
    ''' </summary>
    ''' <param name="iudd">Iultradropdown:được tạo ra từ lớp M_Ultragrid có kèm theo hàm tạo ra bảng tương ứng được kết nối động </param>
    ''' <param name="dt">Datatable dữ liệu đầu vào kết nối được với dữ liệu phân tầng</param>
    ''' <param name="ht">tabletoolHashtable (lưu lại những cột cần thay đổi dữ liệu sau khi user lựa chọn 1 bản ghi)</param>
    ''' <remarks></remarks>
    Public Sub setThemIUltraDropDown(ByVal iudd As IUltraDropDown, ByVal dt As DataTable, ByVal ht As Hashtable)
        ' Registers only the first band-0 column whose ValueList is this same dropdown object. If
        ' no column uses it, nothing is registered and no error is raised. setAfterCellListCloseUp
        ' reads ht through getHashTable, copying from the dropdown column named by each key into
        ' the grid column named by its value.
        For i As Integer = 0 To Me.DisplayLayout.Bands(0).Columns.Count - 1
            If Me.DisplayLayout.Bands(0).Columns(i).ValueList Is iudd Then
                obj.addObject(New ObjUtils(CType(iudd, UltraDropDown), Me.DisplayLayout.Bands(0).Columns(i).Key, dt, ht))
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' hàm này set ultragrid vẫn trả về được danh sách row khi ta filter
    ''' khi ta muốn Iultradropdown của ta chỉ hiển thị những giá trị thoả mãn đk nào 
    ''' ta có thể sử dụng hàm này tạo ra bảng giá trị mới mà ta muốn sau đó sử dụng hàm này set ultragrid sử dụng bảng giá trị mới nhất------
    ''' </summary>
    ''' <param name="tên_cột_filter">tên cột </param>
    ''' <param name="giá_trị_filter"></param>
    ''' <remarks>Với cột nào thì Ultragrid cũng tìm kiếm được, ta chỉ cần để input (select) cho Ultragrid có tác dụng hạn chế bản ghi hiển thị trong việc thêm mới ( hay trong quá trình user nhập liệu);
    ''' Ta làm giống hàm lọc bình thường để lấy  giá trị mới ; Sau đó dùng hàm này reload datatable của iultradropdown;</remarks>
    Public Sub setIUltraDropDownFilter(ByVal iultradropdown As IUltraDropDown, ByVal tên_cột_filter As String, ByVal giá_trị_filter As String)
        ' Only stores the pair. The filtered copy is built at the next setThemIUltraDropDown(iudd,
        ' dt) call, and the pair then applies to every dropdown registered through that overload.
        sColumnFilter = tên_cột_filter
        sValueFilter = giá_trị_filter
    End Sub

    Public Sub setThemIUltraDropDown(ByVal iudd As IUltraDropDown, ByVal dt As DataTable)
        ' Clone copies the schema without rows. When no filter is set, dtFilter stays empty and
        ' the original table is registered instead.
        Dim dtFilter As DataTable = dt.Clone
        If Not sColumnFilter Is Nothing Then
            ' Builds an equality expression with the value quoted and its single quotes doubled:
            ' column Loai with value A'B gives Loai ='A''B'. The column name is inserted as given,
            ' so it must be a plain column name of dt.
            Dim dr() As DataRow = dt.Select(sColumnFilter & " ='" & Replace(sValueFilter, "'", "''") & "'")
            For Each r As DataRow In dr
                ' ImportRow copies each matching row, with its values and row state, into the
                ' clone.
                dtFilter.ImportRow(r)
            Next
        End If

        ' With a filter, the filtered copy is what gets registered, so BeforeExitEditMode and
        ' setBeforeCellDeactivate check cell values only against the filtered rows. ObjUtils._None
        ' is passed in the hashtable slot, so this overload supplies no column map.
        If Not sColumnFilter Is Nothing Then
            dt = dtFilter
            For i As Integer = 0 To Me.DisplayLayout.Bands(0).Columns.Count - 1
                If Me.DisplayLayout.Bands(0).Columns(i).ValueList Is iudd Then
                    obj.addObject(New ObjUtils(CType(iudd, UltraDropDown), Me.DisplayLayout.Bands(0).Columns(i).Key, dtFilter, ObjUtils._None))
                    Exit For
                End If
            Next
        Else
            For i As Integer = 0 To Me.DisplayLayout.Bands(0).Columns.Count - 1
                If Me.DisplayLayout.Bands(0).Columns(i).ValueList Is iudd Then
                    obj.addObject(New ObjUtils(CType(iudd, UltraDropDown), Me.DisplayLayout.Bands(0).Columns(i).Key, dt, ObjUtils._None))
                    Exit Sub
                End If
            Next
        End If

    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
    End Sub


    ''' <summary>
    ''' Applies the base look and numeric alignment and styles, then ResizeAllColumns so the columns
    ''' share the grid's width. setGiaoDienTuyBien does the same without auto-fit and leaves column
    ''' widths as they are.
    ''' </summary>
    Public Sub setGiaoDienVua()
        setGiaoDienCoBan()

        setFormatUltraGrid(Me)

        Me.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
    End Sub
    Public Sub setGiaoDienTuyBien()
        setGiaoDienCoBan()

        setFormatUltraGrid(Me)

    End Sub

    ''' <summary>
    ''' The key match is case-insensitive, but the column is then looked up with the text as passed,
    ''' and that text also becomes the summary key. The format shows 1234.56 with digit grouping and
    ''' at most one decimal place, using the current culture's separators.
    ''' </summary>
    Public Sub setSummaries(ByVal tên_Summaries As String, ByVal tên_cột As String)
        Dim u As UltraGridColumn
        For Each u In Me.DisplayLayout.Bands(0).Columns
            If u.Key.ToUpper = tên_cột.ToUpper Then
                Dim summaries As SummarySettings = Me.DisplayLayout.Bands(0).Summaries.Add(tên_cột, SummaryType.Sum, Me.DisplayLayout.Bands(0).Columns(tên_cột), SummaryPosition.UseSummaryPositionColumn)
                summaries.DisplayFormat = tên_Summaries & " = {0:##,##0.#}"
            End If
        Next
    End Sub

    Public Sub setSummaries(ByVal tên_cột As String)
        Dim u As UltraGridColumn
        For Each u In Me.DisplayLayout.Bands(0).Columns
            If u.Key.ToUpper = tên_cột.ToUpper Then
                Dim summaries As SummarySettings = Me.DisplayLayout.Bands(0).Summaries.Add(tên_cột, SummaryType.Sum, Me.DisplayLayout.Bands(0).Columns(tên_cột), SummaryPosition.UseSummaryPositionColumn)
                summaries.DisplayFormat = "{0:##,##0.#}"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same as the first overload, but uses the caller's summary type, such as Average or Maximum
    ''' instead of Sum, and gives the summary no key.
    ''' </summary>
    Public Sub setSummaries(ByVal tên_Summaries As String, ByVal tên_cột As String, ByVal summariestype As Infragistics.Win.UltraWinGrid.SummaryType)
        Dim u As UltraGridColumn
        For Each u In Me.DisplayLayout.Bands(0).Columns
            If u.Key.ToUpper = tên_cột.ToUpper Then
                Dim summaries As SummarySettings = Me.DisplayLayout.Bands(0).Summaries.Add(summariestype, Me.DisplayLayout.Bands(0).Columns(tên_cột), SummaryPosition.UseSummaryPositionColumn)
                summaries.DisplayFormat = tên_Summaries & " = {0:##,##0.#}"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Set giao diện tự động khi chạy chương trình(cover được với đối tượng Ultragrid)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub setGiaoDienTuDong()
        ' Applies the base look and numeric formats, then auto-sizes the band-0 columns once.
        ' Hidden columns are not resized.
        setGiaoDienCoBan()

        setFormatUltraGrid(Me)
        Me.DisplayLayout.Bands(0).PerformAutoResizeColumns(False, PerformAutoSizeType.None, True)
    End Sub
    ''' <summary>
    ''' Các thuộc tính chung cho việc sao chỉnh 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setGiaoDienCoBan()
        'thêm dòng vào ultra Grid
        Me.Rows.AddRowModifiedByUser = False

        ' số thứ tự của ultra grid
        Me.DisplayLayout.Override.RowSelectorNumberStyle = RowSelectorNumberStyle.ListIndex

        'Chỉnh dòng lẻ
        Me.DisplayLayout.Override.RowAlternateAppearance.BackColor = Color.LightCyan

        'chỉnh số thứ tự cho ultra grid
        Me.DisplayLayout.Override.RowSelectorAppearance.ForeColor = Color.Black

        ' chỉnh dòng được chọn 
        Me.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.HotPink
        Me.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = Color.White

        Me.DisplayLayout.Override.ActiveCellAppearance.BackColor = Color.LightPink

        Me.DisplayLayout.Override.RowSelectorWidth = 30

        'bo cột sắp xếp
        Me.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortMulti

        Me.DisplayLayout.Override.RowSpacingAfter = 0
        Me.DisplayLayout.Override.RowSpacingBefore = 0
        Me.DisplayLayout.Override.RowSizingAutoMaxLines = 1
        Me.DisplayLayout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Me.DisplayLayout.Override.RowAppearance.BorderColor = Color.Gray

        ' Lets the grid show the row and column errors that setInitializeRow writes on the bound
        ' DataRow. The three DataError appearances below colour those cells, row selectors and
        ' rows.
        Me.DisplayLayout.Override.SupportDataErrorInfo = SupportDataErrorInfo.RowsAndCells
        ' Before binding, band 0 may have no columns and Columns(0) throws. The exception is
        ' ignored so the remaining settings still apply; the two Try blocks below work the same
        ' way.
        Try
            Me.DisplayLayout.Bands(0).Columns(0).SupportDataErrorInfo = DefaultableBoolean.True
        Catch ex As Exception

        End Try

        Me.DisplayLayout.Override.DataErrorCellAppearance.BackColor = Color.Pink
        Me.DisplayLayout.Override.DataErrorRowSelectorAppearance.BackColor = Color.Pink
        Me.DisplayLayout.Override.DataErrorRowAppearance.BackColor = Color.LightYellow

        'Thêm tổng cho từng dòng
        Me.DisplayLayout.Override.AllowRowSummaries = AllowRowSummaries.SingleSummary

        Me.DisplayLayout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
        ' Adds a row-count summary on the first column, shown at the left.
        Try
            Me.DisplayLayout.Bands(0).Summaries.Add(SummaryType.Count, Me.DisplayLayout.Bands(0).Columns(0), SummaryPosition.Left).DisplayFormat = _
                    "Số dòng = {0:##,##0.#}"
        Catch ex As Exception

        End Try

        ' Summaries appear in group-by rows, which setGroupBy creates.
        Me.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.InGroupByRows

        Try
            Me.DisplayLayout.Bands(0).SummaryFooterCaption = String.Empty
        Catch ex As Exception

        End Try
        Dim c As UltraGridColumn
        For Each c In Me.DisplayLayout.Bands(0).Columns
            ' Column buttons such as dropdown arrows appear only in the active row.
            c.ButtonDisplayStyle = ButtonDisplayStyle.OnRowActivate
        Next


        ' The row-selector header becomes the column chooser button, whose captions are set in the
        ' loop below.
        Me.DisplayLayout.Bands(0).Override.RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton
        Me.DisplayLayout.Bands(0).Override.RowSelectors = DefaultableBoolean.True

        Dim c1 As UltraGridColumn
        ' Hidden columns are left out of the chooser and visible ones are kept in, based on their
        ' state when this runs; hiding a column later does not change its chooser setting. The
        ' chooser caption is copied from the header caption.
        For Each c1 In Me.DisplayLayout.Bands(0).Columns
            If c1.Hidden = True Then
                c1.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
            End If
            If c1.Hidden = False Then
                c1.ExcludeFromColumnChooser = ExcludeFromColumnChooser.False
            End If
            c1.ColumnChooserCaption = c1.Header.Caption
        Next

    End Sub

    ''' <summary>
    ''' Starts from setGiaoDienVua and then overrides parts of it, so the order matters. Result: no
    ''' adding or deleting rows, editing allowed, plain row background, no row summaries, default
    ''' header clicks, left-aligned headers, and no line limit on auto-sized rows.
    ''' </summary>
    Public Sub setGiaoDien_Doi_ThongTin()
        setGiaoDienVua()
        Me.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
        Me.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.True
        Me.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False

        Me.DisplayLayout.Override.RowAlternateAppearance.BackColor = Color.White

        Me.DisplayLayout.Override.AllowRowSummaries = AllowRowSummaries.False

        Me.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

        ' Card settings take effect only when the band is shown in card view.
        Me.DisplayLayout.Bands(0).CardSettings.CardScrollbars = CardScrollbars.None
        Me.DisplayLayout.Bands(0).CardSettings.AutoFit = True
        Me.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.Default

        Me.DisplayLayout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left

        Me.DisplayLayout.Override.RowSpacingAfter = 0
        Me.DisplayLayout.Override.RowSpacingBefore = 0
        Me.DisplayLayout.Override.RowSizingAutoMaxLines = 0

    End Sub
    Public Sub setChoPhepThemDong()
        ' TemplateOnBottom shows an empty add-row at the bottom that becomes a real row once the
        ' user types into it.
        Me.DisplayLayout.Override.AllowAddNew = AllowAddNew.TemplateOnBottom
    End Sub
    ''' <summary>
    ''' Only sets the flag. Adding is switched off after the next successful getRefresh or confirmed
    ''' getLuu, not here.
    ''' </summary>
    Public Sub setChoPhepLuuXongKhongThemDong()
        LuuXongKhongChoThemDongFlag = True
    End Sub
    Public Sub setChoPhepXoa()
        Me.DisplayLayout.Override.AllowDelete = DefaultableBoolean.True
    End Sub

    Public Sub setChoPhepSua()
        Me.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.True
    End Sub
    ''' <summary>
    ''' thay đổi một số thông báo nhắc nhở để sử dụng vào việc nhập liệu trên UltraGrid
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub setTuyBienUltraGrid()
        ' Values are written under the library's resource keys after M_Config.setDinhDangVietNam
        ' runs. DeleteRowsMessageTitle is set twice, and the later value is the one in effect.
        M_Config.setDinhDangVietNam()
        With Infragistics.Win.UltraWinGrid.Resources.Customizer
            .SetCustomizedString("MessageBoxButtonRetry", "Try Again")
            .SetCustomizedString("DataErrorMessageTitle", "Lỗi nhập liệu !")
            .SetCustomizedString("DeleteRowsMessageTitle", "Xóa dữ liệu !")
            .SetCustomizedString("DataErrorCellUpdateUnableToUpdateValue", "Bạn đã nhập sai dữ liệu !")
            .SetCustomizedString("DeleteSingleRowPrompt", "Bạn có muốn xóa dòng này không ?")
            .SetCustomizedString("DeleteMultipleRowsPrompt", "Bạn có muốn xóa những dòng này không ?")
            .SetCustomizedString("DataErrorCellUpdateUnableToConvert", "Không thể chuyển đổi từ chuỗi sang số !")
            .SetCustomizedString("DataErrorRowUpdateUnableToUpdateRow", "không thể cập nhật dòng dữ liệu vừa thao tác - (có thể một vài cột không cho phép giá trị null) !!!")
            .SetCustomizedString("SummaryDialogCount", "Số dòng dữ liệu")
            .SetCustomizedString("SummaryDialogSum", "Tổng")
            .SetCustomizedString("SummaryDialogAverage", "Trung bình")
            .SetCustomizedString("SummaryDialogMaximum", "Lớn nhất")
            .SetCustomizedString("SummaryDialogMinimum", "Nhỏ nhất")
            .SetCustomizedString("SummaryTypeCount", "Số dòng dữ liệu")
            .SetCustomizedString("SummaryTypeSum", "Tổng")
            .SetCustomizedString("SummaryTypeAverage", "Trung bình")
            .SetCustomizedString("SummaryTypeMaximum", "Lớn nhất")
            .SetCustomizedString("SummaryTypeMinimum", "Nhỏ nhất")
            .SetCustomizedString("SummaryDialogNone", "(Không chọn hàm)")

            .SetCustomizedString("FilterClearButtonToolTip_RowSelector", "Click vào đây để xóa hết các giá trị tìm kiếm trên tất cả các ô ")
            .SetCustomizedString("DeleteSingleRowMessageTitle", "xóa một dòng")
            .SetCustomizedString("DeleteRowsMessageTitle", "xóa nhiều dòng")

            .SetCustomizedString("FilterClearButtonToolTip_FilterCell", "Click vào đây để xóa giá trị tìm kiếm của ô {0}")

            .SetCustomizedString("RowFilterDropDown_Operator_Contains", "chứa")
            .SetCustomizedString("RowFilterDropDown_Operator_DoesNotContain", "không chứa")
            .SetCustomizedString("RowFilterDropDown_Operator_StartsWith", "bắt đầu với")
            .SetCustomizedString("RowFilterDropDown_Operator_EndsWith", "kết thúc với")
            .SetCustomizedString("RowFilterDropDown_Operator_DoesNotEndWith", "không kết thúc với")
            .SetCustomizedString("RowFilterDropDown_Operator_DoesNotMatch", "không trùng với")
            .SetCustomizedString("RowFilterDropDown_Operator_DoesNotStartWith", "không bắt đầu với")
            .SetCustomizedString("RowFilterDropDownEquals", "bằng")
            .SetCustomizedString("RowFilterDropDownGreaterThan", "lớn hơn")
            .SetCustomizedString("RowFilterDropDownGreaterThanOrEqualTo", "lớn hơn hoặc bằng")
            .SetCustomizedString("RowFilterDropDownLessThan", "nhỏ hơn")
            .SetCustomizedString("RowFilterDropDownLessThanOrEqualTo", "nhỏ hơn hoặc bằng")
            .SetCustomizedString("RowFilterDropDownLike", "giống")
            .SetCustomizedString("RowFilterDropDownMatch", "trùng")
            .SetCustomizedString("RowFilterDropDownNotEquals", "không bằng")
            .SetCustomizedString("RowFilterDropDown_Operator_NotLike", "không giống")

            .SetCustomizedString("LDR_SelectSummaries", "chọn các hàm")

            .SetCustomizedString("ColumnChooserDialogCaption", "chọn cột hiển thị")
            .SetCustomizedString("ColumnChooserButtonToolTip", "click vào để chọn cột hiển thị")

        End With
    End Sub

    ''' <summary>
    ''' set focus cell ultragrid từ utg sang utgNext
    ''' chú ý : phải bắt sự kiện iultragrid_keydown
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function setFocusCellUltraGrid(ByVal utg As IUltraGrid) As Boolean
        ' Stores utg as the jump target and queues setFocusCell() with BeginInvoke. The new row is
        ' added and focused after the current key event returns, not while this grid is still
        ' handling the key. Returns True once the call is queued.
        KeyDownUltraGridNext = utg
        Dim cellActive As Integer
        'Tim visible dau tien
        Dim tempCol As ArrayList = New ArrayList
        Dim i, j As Integer
        For i = 0 To utg.DisplayLayout.Bands(0).Columns.Count - 1
            If utg.DisplayLayout.Bands(0).Columns(i).Hidden = False Then
                tempCol.Add(utg.DisplayLayout.Bands(0).Columns(i).Header.VisiblePosition)
            End If
        Next
        For j = 0 To tempCol.Count - 1
            If j = 0 Then
                cellActive = tempCol.Item(j)
            End If

            If cellActive > CInt(tempCol.Item(j)) Then
                cellActive = tempCol.Item(j)
            End If
        Next

        For j = 0 To utg.DisplayLayout.Bands(0).Columns.Count - 1

            If utg.DisplayLayout.Bands(0).Columns(j).Header.VisiblePosition = cellActive Then
            End If
        Next
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf setFocusCell))
        Return True

    End Function

    ''' <summary>
    ''' set focus cell ultragrid từ utg sang utgNext
    ''' chú ý : phải bắt sự kiện iultragrid_keydown
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function setFocusCellUltraGridNotNew(ByVal utg As IUltraGrid) As Boolean
        ' Same as setFocusCellUltraGrid(utg), but queues setFocusCellNotNew, which moves to the
        ' target's active row instead of adding a new one.
        KeyDownUltraGridNext = utg
        Dim cellActive As Integer
        'Tim visible dau tien
        Dim tempCol As ArrayList = New ArrayList
        Dim i, j As Integer
        For i = 0 To utg.DisplayLayout.Bands(0).Columns.Count - 1
            If utg.DisplayLayout.Bands(0).Columns(i).Hidden = False Then
                tempCol.Add(utg.DisplayLayout.Bands(0).Columns(i).Header.VisiblePosition)
            End If
        Next
        For j = 0 To tempCol.Count - 1
            If j = 0 Then
                cellActive = tempCol.Item(j)
            End If

            If cellActive > CInt(tempCol.Item(j)) Then
                cellActive = tempCol.Item(j)
            End If
        Next

        For j = 0 To utg.DisplayLayout.Bands(0).Columns.Count - 1

            If utg.DisplayLayout.Bands(0).Columns(j).Header.VisiblePosition = cellActive Then
            End If
        Next
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf setFocusCellNotNew))
        Return True

    End Function

    ''' <summary>
    ''' mục đích function: truyền đối tượng Ultragrid và cột dừng lại vào biến chung của hệ thống
    ''' </summary>
    ''' <param name="sCellStop">tên cột</param>
    ''' <param name="utg">Ultragrid muốn chuyển giá trị sang</param>
    ''' <remarks>Dùng để truyền biến từ lớp cha sang lớp con</remarks>
    Public Sub setFocusCellUltraGrid(ByVal sCellStop As String, ByVal utg As UltraGrid)
        ' Registers the stop cell for a jump to a new row in utg. Assigning utg narrows UltraGrid
        ' to IUltraGrid, so it must really be an IUltraGrid or the assignment fails at run time.
        ' KeyDownUltraGridNext is shared with the other stop cell.
        KeyDownUltraGridNext = utg
        KeyDownCellStop = sCellStop

    End Sub
    ''' <summary>
    ''' mục đích function: truyền đối tượng Ultragrid và cột dừng lại vào biến chung của hệ thống
    ''' </summary>
    ''' <param name="sCellStop">tên cột</param>
    ''' <param name="utg">Ultragrid muốn chuyển giá trị sang</param>
    ''' <remarks>Dùng để truyền biến từ lớp cha sang lớp con</remarks>
    Public Sub setFocusCellUltraGridNotNew(ByVal sCellStop As String, ByVal utg As UltraGrid)
        ' Registers the stop cell for a jump to the target's current row. The same narrowing rule
        ' and shared target apply.
        KeyDownUltraGridNext = utg
        KeyDownCellNotNewStop = sCellStop

    End Sub

    ''' <summary>
    ''' Works on this grid and is called by getTaoMoi after the grid is unlocked. When the grid is
    ''' read-only, the function reaches End Function and returns the default False.
    ''' </summary>
    Private Function setFocusCell(ByVal utg As IUltraGrid) As Boolean
        If getIsReadonly() = False Then
            Me.Focus()
            ' Band AddNew needs adding to be allowed, so AllowAddNew is raised to Yes first. It is
            ' set to TemplateOnBottom afterwards so the template row shows again.
            Me.DisplayLayout.Override.AllowAddNew = AllowAddNew.Yes
            Try
                Me.DisplayLayout.Bands(0).AddNew()
                Me.DisplayLayout.Override.AllowAddNew = AllowAddNew.Yes
                Me.DisplayLayout.Override.AllowAddNew = AllowAddNew.TemplateOnBottom
                ' Puts the caret on the last row in the collection, in the visible column with the
                ' lowest position, as found by getCotDauTien.
                Me.ActiveCell = Me.Rows(Me.Rows.Count - 1).Cells(getCotDauTien(Me))
                Me.PerformAction(UltraGridAction.ActivateCell, False, False)
            Catch ex As Exception
                MessageBox.Show("setfocusCell " & ex.Message)
                Return False
            End Try
            Try
                ' Dropdown columns open their list on entry. If that action throws, plain edit
                ' mode is used instead.
                Me.PerformAction(UltraGridAction.EnterEditModeAndDropdown, False, False)
            Catch ex As Exception
                Me.PerformAction(UltraGridAction.EnterEditMode, False, False)
            End Try
            Return True
        End If

    End Function

    ''' <summary>
    ''' Xử lý việc di chuyển ô theo trục
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setFocusCell()
        ' Runs through BeginInvoke from setFocusCellUltraGrid(utg) and needs KeyDownUltraGridNext
        ' to be set. It repeats the steps of setFocusCell(utg) on the target grid and does nothing
        ' when that grid is read-only.
        If KeyDownUltraGridNext.getIsReadonly = False Then
            KeyDownUltraGridNext.Focus()
            KeyDownUltraGridNext.DisplayLayout.Override.AllowAddNew = AllowAddNew.Yes
            Try
                KeyDownUltraGridNext.DisplayLayout.Bands(0).AddNew()
                KeyDownUltraGridNext.DisplayLayout.Override.AllowAddNew = AllowAddNew.TemplateOnBottom
                KeyDownUltraGridNext.ActiveCell = KeyDownUltraGridNext.Rows(KeyDownUltraGridNext.Rows.Count - 1).Cells(getCotDauTien(KeyDownUltraGridNext))
                KeyDownUltraGridNext.PerformAction(UltraGridAction.ActivateCell, False, False)
            Catch ex As Exception
                MessageBox.Show("setfocusCell " & ex.Message)
                Exit Sub
            End Try
            Try
                KeyDownUltraGridNext.PerformAction(UltraGridAction.EnterEditModeAndDropdown, False, False)
            Catch ex As Exception
                KeyDownUltraGridNext.PerformAction(UltraGridAction.EnterEditMode, False, False)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Thế này nghĩa là dòng nào thì bắt đầu ở dòng đó
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub setFocusCellNotNew()
        ' Places the caret in the first visible column of the target's current active row without
        ' adding a row. With no active row, ActiveRow.Index throws inside the Try and the error
        ' message is shown.
        If KeyDownUltraGridNext.getIsReadonly = False Then
            KeyDownUltraGridNext.Focus()

            Try
                KeyDownUltraGridNext.DisplayLayout.Override.AllowAddNew = AllowAddNew.TemplateOnBottom
                KeyDownUltraGridNext.ActiveCell = KeyDownUltraGridNext.Rows(KeyDownUltraGridNext.ActiveRow.Index).Cells(getCotDauTien(KeyDownUltraGridNext))
                KeyDownUltraGridNext.PerformAction(UltraGridAction.ActivateCell, False, False)
            Catch ex As Exception
                MessageBox.Show("setfocusCell " & ex.Message)
                Exit Sub
            End Try
            Try
                KeyDownUltraGridNext.PerformAction(UltraGridAction.EnterEditModeAndDropdown, False, False)
            Catch ex As Exception
                KeyDownUltraGridNext.PerformAction(UltraGridAction.EnterEditMode, False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' kiểm tra việc một iultragrid có được gán readonly không
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getIsReadonly() As Boolean
        ' Reports the flag kept by setReadonly, not the grid's AllowUpdate, so layout changes made
        ' by other methods are not reflected.
        Return flagReadOnly
    End Function

    ''' <summary>
    ''' hàm khóa các ô dữ liệu của ultragrid (Truyền kiểu Boolean)
    ''' </summary>
    ''' <remarks></remarks>

    Public Sub setReadonly(ByVal isTrue As Boolean)
        ' Sets both the layout-wide and the band-0 overrides, because a band override takes
        ' precedence over the layout's. The context menu is disabled too, so its new, save and
        ' delete items cannot run. Unlocking sets AllowAddNew to Yes, not TemplateOnBottom.
        If isTrue Then
            Me.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
            Me.DisplayLayout.Bands(0).Override.AllowUpdate = DefaultableBoolean.False
            Me.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            Me.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
            Me.ContextMenuStrip1.Enabled = False
            flagReadOnly = True
        Else
            Me.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.True
            Me.DisplayLayout.Bands(0).Override.AllowUpdate = DefaultableBoolean.True
            Me.DisplayLayout.Override.AllowAddNew = AllowAddNew.Yes
            Me.DisplayLayout.Override.AllowDelete = DefaultableBoolean.True
            Me.ContextMenuStrip1.Enabled = True
            flagReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Kiểu function có sử dụng câu lệnh try catch để bắt lỗi
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getSua() As Boolean
        ' Unlocks the grid. Returns False only if setReadonly throws.
        Try
            setReadonly(False)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Kiểu function có sử dụng câu lệnh try catch để bắt lỗi
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getClose() As Boolean

        ' Asks only when getCoThayDoiDuLieuKhong reports changes; on Yes it saves without further
        ' prompts through getLuuNgam and returns True. With no changes or a No answer, the
        ' function ends without a Return and yields False. An exception shows its message and
        ' returns False.
        Try
            If getCoThayDoiDuLieuKhong() Then
                If MessageBox.Show("Có thay đổi dữ liệu, bạn có muốn lưu không ?", m_sTieuDe, MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                    getLuuNgam()
                    Return True
                End If
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Tìm giá trị cột đầu tiên của IUltragrid hỗ trợ việc setFocusCell
    ''' </summary>
    ''' <returns>Giá trị của cột đầu tiên</returns>
    ''' <remarks></remarks>
    Private Function getCotDauTien(ByVal utg As UltraGrid) As String
        ' Returns the key of the visible column with the lowest VisiblePosition: for visible
        ' positions 2, 0 and 5, the column at position 0. The final loop scans all columns, so a
        ' hidden column with that same position that comes first in the collection wins.
        Dim tempCol As ArrayList = New ArrayList()
        Dim i, cellActive, j As Integer
        For i = 0 To utg.DisplayLayout.Bands(0).Columns.Count - 1
            If utg.DisplayLayout.Bands(0).Columns(i).Hidden = False Then
                tempCol.Add(utg.DisplayLayout.Bands(0).Columns(i).Header.VisiblePosition)
            End If
        Next
        ' Tim o dang Focus
        For j = 0 To tempCol.Count - 1
            If j = 0 Then
                cellActive = tempCol.Item(j)
            End If
            If cellActive > tempCol.Item(j) Then
                cellActive = tempCol.Item(j)
            End If
        Next

        For j = 0 To utg.DisplayLayout.Bands(0).Columns.Count - 1
            If utg.DisplayLayout.Bands(0).Columns(j).Header.VisiblePosition = cellActive Then
                Return utg.DisplayLayout.Bands(0).Columns(j).Key

            End If
        Next
        Return Nothing

    End Function


    ''' <summary>
    ''' xây dựng quách hàm setFocusFirstCell trong lớp mới
    ''' xây dụng lại được hàm setFocusIUltraGrid
    ''' </summary>
    ''' <param name="ô_dừng_lại_ở_iultraGrid">hàm truyền tên cột cần xét!</param>
    ''' <remarks></remarks>
    Public Sub setFocusIUltraGrid(ByVal ô_dừng_lại_ở_iultraGrid As String, ByVal utg As IUltraGrid)
        ' Same effect as setFocusCellUltraGrid(sCellStop, utg), but the target is typed as
        ' IUltraGrid, so no narrowing happens.
        KeyDownUltraGridNext = utg
        KeyDownCellStop = ô_dừng_lại_ở_iultraGrid
    End Sub


    ''' <summary>
    ''' This and setOnAfterCellListCloseUp switch the column copying in setAfterCellListCloseUp off
    ''' and on.
    ''' </summary>
    Public Sub setOffAfterCellListCloseUp()
        AfterCellListCloseUpOn = False
    End Sub

    Public Sub setOnAfterCellListCloseUp()
        AfterCellListCloseUpOn = True
    End Sub

    ''' <summary>
    ''' This and setOnKeyDown switch all of getKeyDown's handling off and on, including arrows,
    ''' Enter and the Shift search.
    ''' </summary>
    Public Sub setOffKeyDown()
        KeyDownOn = False
    End Sub

    Public Sub setOnKeyDown()
        KeyDownOn = True
    End Sub
    ''' <summary>
    ''' Thêm cột không tự xổ danh sách xuống khi chuyển ô bằng Enter/Tab
    ''' </summary>
    ''' <param name="tên_cột_không_xổ_xuống"></param>
    ''' <remarks></remarks>
    Public Sub setCotKhongXoXuong(ByVal tên_cột_không_xổ_xuống As String)
        ' Columns named here still get the Enter/Tab move but enter plain edit mode, so their list
        ' stays closed.
        KeyDownLst.Add(tên_cột_không_xổ_xuống)
    End Sub

    ''' <summary>
    ''' Tìm kiếm nhanh trong UltraDropDown
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        ' The result goes into KeyDownFlag. It is True after most keys and False after Up, Down or
        ' a jump to another grid, and also when KeyDownOn is False.
        If KeyDownOn Then
            ' Keys.Next is PageDown, so Enter, Tab and PageDown all move one cell forward in tab
            ' order.
            If e.KeyCode = Keys.Enter Or _
            e.KeyCode = Keys.Tab Or _
            e.KeyCode = Keys.Next Then
                ' The stop-cell checks need a real active row. Rows with Index -1, such as the
                ' add-row template, skip them.
                If Me.ActiveRow IsNot Nothing AndAlso Not Me.ActiveRow.Index = -1 Then
                    If Not getIsReadonly() Then
                        ' The empty Then branch means no stop cell is set. Otherwise the indexer
                        ' needs KeyDownCellStop to be a column key of this grid. Reaching the stop
                        ' cell queues the jump and returns False, so the cell move below is
                        ' skipped.
                        If KeyDownCellStop Is Nothing Then
                        ElseIf Me.ActiveRow.Cells(KeyDownCellStop).IsActiveCell Then
                            setFocusCellUltraGrid(KeyDownUltraGridNext)
                            Return False
                        End If

                    End If

                    ' Same check for the stop cell that jumps to the target's current row instead
                    ' of a new one.
                    If Not getIsReadonly() Then
                        If KeyDownCellNotNewStop Is Nothing Then

                        ElseIf Me.ActiveRow.Cells(KeyDownCellNotNewStop).IsActiveCell Then
                            setFocusCellUltraGridNotNew(KeyDownUltraGridNext)
                            Return False
                        End If
                    End If


                End If
                ' Before moving, the dropdown registered on the active column is rebound to its
                ' registered table, which removes any quick-search view. If
                ' getKiemTraItemTrongDatatable returns False for the text against both the value
                ' member and the display member, the dropdown's first row is selected first.
                ' Errors for an entry, such as no active cell, are ignored.
                For i As Integer = 0 To obj.getListObject.Count - 1
                    Try
                        If CType(obj.getListObject.Item(i), ObjUtils).getObjectType = ObjUtils._UltraDropDown Then
                            Dim sCell As String = (CType(obj.getListObject.Item(i), ObjUtils).getCell)
                            Dim obj_UltraDropDown As IUltraDropDown = CType(obj.getListObject.Item(i), ObjUtils).getObject
                            Dim data As DataTable = CType(obj.getListObject.Item(i), ObjUtils).getObj_datatable
                            If Me.ActiveCell.Column.Key = sCell Then
                                If Not obj.getKiemTraItemTrongDatatable(data, Me.ActiveCell.Text, obj_UltraDropDown.ValueMember) And Not obj.getKiemTraItemTrongDatatable(data, Me.ActiveCell.Text, obj_UltraDropDown.DisplayMember) Then
                                    obj_UltraDropDown.SelectedRow = obj_UltraDropDown.Rows(0)
                                    obj_UltraDropDown.DataSource = data
                                Else
                                    obj_UltraDropDown.DataSource = data
                                End If

                            End If

                        End If
                    Catch ex As Exception
                    End Try


                Next
                ' Moves one cell in tab order. e.Handled then stops the grid from handling the key
                ' itself.
                Me.PerformAction(UltraGridAction.NextCellByTab)


                Try
                    ' After the move, columns listed by setCotKhongXoXuong enter plain edit mode
                    ' and all others also open their list. A failure is reported in a message box.
                    If KeyDownLst.Contains(Me.ActiveCell.Column.Key) Then
                        Me.PerformAction(UltraGridAction.EnterEditMode)
                        e.Handled = True
                    Else
                        Me.PerformAction(UltraGridAction.EnterEditModeAndDropdown)
                        e.Handled = True
                    End If

                Catch ex As Exception
                    MessageBox.Show("keydown error" & ex.Message)
                End Try

            ElseIf e.KeyCode = Keys.ShiftKey Then
                If Me.ActiveCell IsNot Nothing AndAlso getContainsSearchtoShift(Me.ActiveCell.Column.Key) Then
                    setTimKiemShift()
                    Return True
                End If
            End If


            ' Runs after the branches above; for Enter or Tab, KeyValue matches no arm. Left and
            ' Right leave edit mode, move in tab order and re-enter edit mode, so the caret moves
            ' between cells instead of inside the text.
            Select Case e.KeyValue
                Case Keys.Left
                    Me.PerformAction(UltraGridAction.ExitEditMode, False, False)
                    Me.PerformAction(UltraGridAction.PrevCellByTab, False, False)
                    e.Handled = True
                    Me.PerformAction(UltraGridAction.EnterEditMode, False, False)

                Case Keys.Right
                    Me.PerformAction(UltraGridAction.ExitEditMode, False, False)
                    Me.PerformAction(UltraGridAction.NextCellByTab, False, False)
                    e.Handled = True
                    Me.PerformAction(UltraGridAction.EnterEditMode, False, False)

                Case Keys.Up
                    ' In a registered dropdown column, Up and Down are left to the grid so they
                    ' move through the open list.
                    If getKiemTraCellCoDropDown() = False Then
                        Me.PerformAction(UltraGridAction.ExitEditMode, False, False)
                        Me.PerformAction(UltraGridAction.AboveCell, False, False)
                        e.Handled = True
                        Me.PerformAction(UltraGridAction.EnterEditMode, False, False)
                    End If
                Case Keys.Down
                    If getKiemTraCellCoDropDown() = False Then
                        Me.PerformAction(UltraGridAction.ExitEditMode, False, False)
                        Me.PerformAction(UltraGridAction.BelowCell, False, False)
                        e.Handled = True
                        Me.PerformAction(UltraGridAction.EnterEditMode, False, False)
                    End If
            End Select

            ' Up and Down return False even when the grid did not move. That way the CellChange
            ' raised while browsing a list with the arrows does not filter it.
            If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
                Return False
            Else
                Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' hảm kiểm tra activecell có phải 1 vùng chứa dropdown không
    ''' </summary>
    ''' <returns>true nếu có ,false nếu ngược lại</returns>
    ''' <remarks>hỗ trợ cho việc phím lên/xuống</remarks>
    Private Function getKiemTraCellCoDropDown() As Boolean
        ' True when the active column has a registered dropdown. If there is no active cell, the
        ' lookup throws inside the Try, the entry is skipped, and the result is False.
        For i As Integer = 0 To obj.getListObject.Count - 1
            Try
                If CType(obj.getListObject.Item(i), ObjUtils).getObjectType = ObjUtils._UltraDropDown Then
                    Dim sCell As String = (CType(obj.getListObject.Item(i), ObjUtils).getCell)
                    If Me.ActiveCell.Column.Key = sCell Then
                        Return True
                    End If

                End If
            Catch ex As Exception

            End Try
        Next
        Return False
    End Function

    Private Sub IUltraGrid_AfterCellActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.AfterCellActivate
        setAfterCellActivate(sender, e)
    End Sub

    Private Sub IUltraGrid_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles Me.AfterCellListCloseUp
        setAfterCellListCloseUp(sender, e)
    End Sub

    Private Sub IUltraGrid_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.AfterExitEditMode
        ' Forwards only after setCapNhatDuLieuTucThoi has turned immediate saving on.
        If AfterExitEditModeOn = True Then
            setAfterExitEditMode()
        End If
    End Sub

    Private Sub IUltraGrid_AfterRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles Me.AfterRowInsert
        setAfterRowInsert(e)
    End Sub

    Private Sub IUltraGrid_BeforeCellDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.BeforeCellDeactivate
        setBeforeCellDeactivate(sender, e)
    End Sub

    Private Sub IUltraGrid_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.BeforeEnterEditMode
        ' Records the value before editing so setAfterExitEditMode can tell whether the edit
        ' changed it.
        origCellVal = Me.ActiveCell.Value
    End Sub

    Private Sub IUltraGrid_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles Me.BeforeExitEditMode
        ' In a registered dropdown column, the exit is cancelled and the user stays in edit mode
        ' when getKiemTraItemTrongDatatable returns False for the cell Value, not its Text,
        ' against the ValueMember column of the registered table. Any exception leaves the loop
        ' without cancelling.
        Dim sCotHead As String = Me.ActiveCell.Column.Header.Caption
        For i As Integer = 0 To obj.getListObject.Count - 1
            Try
                If CType(obj.getListObject.Item(i), ObjUtils).getObjectType = ObjUtils._UltraDropDown Then
                    Dim sCell As String = (CType(obj.getListObject.Item(i), ObjUtils).getCell)
                    Dim ssKey As Object = CType(CType(obj.getListObject.Item(i), ObjUtils).getObject, UltraDropDown).ValueMember
                    Dim dt_Input As DataTable = (CType(obj.getListObject.Item(i), ObjUtils).getObj_datatable)
                    If Me.ActiveCell.Column.Key = sCell Then
                        If Not obj.getKiemTraItemTrongDatatable(dt_Input, Me.ActiveRow.Cells(sCell).Value, ssKey) And Me.ActiveRow.Cells(sCell).IsActiveCell Then
                            MessageBox.Show("'" & sCotHead & "' không đúng , bạn phải chọn giá trị khác !!!", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If

                End If
            Catch ex As Exception
                Exit Sub
            End Try
        Next
    End Sub

    Private Sub IUltraGrid_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles Me.CellChange
        setCellChange(sender, e)
    End Sub

    Private Sub IUltraGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Me.InitializeRow
        setInitializeRow(sender, e)
    End Sub

    Private Sub IUltraGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' getKeyDown runs first, and its result is stored before any later CellChange reads
        ' KeyDownFlag. F12 opens the dialog for saving the grid layout.
        KeyDownFlag = getKeyDown(sender, e)
        If e.KeyCode = Keys.F12 Then
            openSaveFileXml()
        End If
    End Sub
    ''' <summary>
    ''' Typing a printable character in a cell that is not in edit mode enters edit mode and
    ''' replaces the whole text with that character, as in a spreadsheet. Masked editors only have
    ''' their text cleared and the key is left unhandled, so the mask editor receives the keystroke
    ''' itself. Control characters only enter edit mode.
    ''' </summary>
    Public Sub setKeypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Try
            Dim currentCell As UltraGridCell
            Dim currentGrid As UltraGrid
            ' If the sender is not an UltraGrid, currentGrid stays Nothing, so currentCell stays
            ' Nothing and nothing happens.
            If TypeOf sender Is UltraGrid Then
                currentGrid = CType(sender, UltraGrid)
            End If
            If currentGrid Is Nothing = False Then

                currentCell = currentGrid.ActiveCell
            End If

            If currentCell Is Nothing = False AndAlso Not currentCell.IsInEditMode AndAlso currentCell.CanEnterEditMode Then
                If Not Char.IsControl(e.KeyChar) Then
                    currentGrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

                    ' Kiểm tra xem liệu cell có tồn tại và nó có được đặt là editmode
                    If currentGrid.ActiveCell Is currentCell AndAlso currentCell.IsInEditMode Then
                        ' Reached only when EnterEditMode left the same cell active and in edit
                        ' mode, because the action can be refused or move the caret.
                        Dim editor As EmbeddableEditorBase = currentGrid.ActiveCell.EditorResolved

                        ' Kiểm tra editor support selectable text(nên có)
                        If editor.SupportsSelectableText Then
                            editor.SelectionStart = 0
                            editor.SelectionLength = editor.TextLength

                            If TypeOf editor Is EditorWithMask Then
                                editor.SelectedText = String.Empty
                            Else
                                editor.SelectedText = New String(e.KeyChar, 1)
                                e.Handled = True
                            End If

                        End If
                    End If
                Else
                    currentGrid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

                End If
            End If

        Catch ex As Exception
            MessageBox.Show("UltraGrid_keyPress event error : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Numeric columns are right-aligned, select their text on click and get the DoubleNonNegative
    ''' style. The integer check that follows then replaces the style with Integer. So a Decimal
    ''' column ends as DoubleNonNegative, an Int32 column ends as Integer, and DateTime columns are
    ''' only centred.
    ''' </summary>
    Private Sub setFormatUltraGrid(ByVal utg As IUltraGrid)
        Dim iKieuDuLieuTrongIUltraGrid As String

        For i As Integer = 0 To utg.Rows.Band.Columns.Count - 1
            iKieuDuLieuTrongIUltraGrid = utg.Rows.Band.Columns(i).DataType.ToString
            If iKieuDuLieuTrongIUltraGrid = "System.Double" Or iKieuDuLieuTrongIUltraGrid = "System.Decimal" Or iKieuDuLieuTrongIUltraGrid = "System.Int16" Or iKieuDuLieuTrongIUltraGrid = "System.Int32" Or iKieuDuLieuTrongIUltraGrid = "System.Int64" Then
                utg.Rows.Band.Columns(i).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                utg.Rows.Band.Columns(i).CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                utg.Rows.Band.Columns(i).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DoubleNonNegative  ' hàm này đọc ra thì không cho lưu số âm

            End If
            ' Việc thay đổi text ở đây không tác dụng vì giá trị kiểu sqlint16 ko format lại được
            If iKieuDuLieuTrongIUltraGrid = "System.Int16" Or iKieuDuLieuTrongIUltraGrid = "System.Int32" Or iKieuDuLieuTrongIUltraGrid = "System.Int64" Then
                utg.Rows.Band.Columns(i).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                utg.Rows.Band.Columns(i).CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                utg.Rows.Band.Columns(i).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Integer

            End If
            If iKieuDuLieuTrongIUltraGrid = "System.DateTime" Then
                utg.Rows.Band.Columns(i).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            End If
        Next
    End Sub

    Private Sub IUltraGrid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Does the same work as setKeypress, which already handles KeyPress through its Handles
        ' clause.
        setKeypress(sender, e)
    End Sub

    ''' <summary>
    '''  thiết lập Datatbale cho Ultragrid 
    ''' </summary>
    ''' <param name="dt"></param>
    ''' <remarks></remarks>
    Public Sub setDataTable(ByVal dt As DataTable)
        ' Sets only the table. setDoiTuongXuLyDuLieu sets it together with the other three
        ' objects.
        dataTable = dt
    End Sub
    ''' <summary>
    ''' set adapter cho ultragrid
    ''' </summary>
    ''' <param name="adapter"></param>
    ''' <remarks></remarks>
    Public Sub setAdapter(ByVal adapter As Object)
        Me.adapter = adapter
    End Sub
    ''' <summary>
    ''' set BindingSource cho Ultragrid
    ''' </summary>
    ''' <param name="binding"></param>
    ''' <remarks></remarks>
    Public Sub setBindingSource(ByVal binding As BindingSource)
        Me.binding = binding
    End Sub
    ''' <summary>
    ''' set DataSet cho Ultragrid
    ''' </summary>
    ''' <param name="dataset"></param>
    ''' <remarks></remarks>
    Public Sub setDataSet(ByVal dataset As DataSet)
        Me.dataset = dataset
    End Sub
    ''' <summary>
    ''' hàm đưa vào dataTable,BindingSource,Adapter,DataSet cho Ultragrid 1 lúc
    ''' </summary>
    ''' <param name="dt"></param>
    ''' <param name="binding"></param>
    ''' <param name="adapter"></param>
    ''' <param name="dataset"></param>
    ''' <remarks></remarks>
    Public Sub setDoiTuongXuLyDuLieu(ByVal dt As DataTable, ByVal binding As BindingSource, ByVal adapter As Object, ByVal dataset As DataSet)
        ' getLuu and getLuuNgam need all four objects. getRefresh needs the table, binding and
        ' adapter; getXoa needs the binding, adapter and table.
        dataTable = dt
        Me.binding = binding
        Me.adapter = adapter
        Me.dataset = dataset
    End Sub

    ''' <summary>
    ''' dùng để báo lỗi các cột dữ liệu kiểu String (Truyền vào ở dạng mảng)
    ''' </summary>
    ''' <param name="mảng_chứa_các_cột_cần_bắt_lỗi_kiểu_String">Mảng chứa tên các cột cần báo lỗi</param>
    ''' <remarks></remarks>
    Public Sub setCotBatLoi(ByVal mảng_chứa_các_cột_cần_bắt_lỗi_kiểu_String As Array)
        ' Replaces the list with the array's elements and discards columns added earlier through
        ' the String overload.
        InitializeRowlstLoi = New ArrayList(mảng_chứa_các_cột_cần_bắt_lỗi_kiểu_String)
    End Sub
    ''' <summary>
    ''' dùng để bắt (từng or nhiều) cột dữ liệu kiểu String (Truyền vào dạng từng ô )
    ''' </summary>
    ''' <param name="tên_cột_bắt_lỗi"></param>
    ''' <remarks></remarks>
    Public Sub setCotBatLoi(ByVal tên_cột_bắt_lỗi As String)
        ' Appends one column. Duplicates are allowed and change nothing in the checks.
        InitializeRowlstLoi.Add(tên_cột_bắt_lỗi)
    End Sub
    ''' <summary>
    ''' bắt những dòng rỗng của ultragrid hỗ trợ việc lưu
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub setInitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        ' Marks column errors on the bound DataRow, which the grid shows through
        ' SupportDataErrorInfo. A column is marked when it is a required String column holding
        ' DBNull, a required DateTime column failing IsDate, or a required numeric column failing
        ' IsNumeric. Any setCotBatLoi column holding DBNull is also marked. A passing check clears
        ' that column's error with "". The row's error is set when any of its columns is marked.
        ' Each row's ListObject must be a DataRowView, so the grid must be bound to a DataTable or
        ' DataView.
        Dim ugrid As UltraGrid = CType(sender, UltraGrid)
        Dim dtvrow As DataRowView = CType(e.Row.ListObject, DataRowView)
        ' Cleared for each row so errors from the previous row do not carry into this one.
        rowError = ""

        ' Without a table no column is checked, but RowError is still set to "" below, which
        ' clears any earlier row error.
        If dataTable Is Nothing = False Then
            Dim column As DataColumn
            For Each column In dataTable.Columns
                stencot = column.ColumnName
                Dim namespaceStringKieuDuLieu As String = dataTable.Columns.Item(stencot).DataType.ToString()
                Dim Ballowdbnull, Bunique As String
                ' AllowDBNull is compared as the text True or False.
                Ballowdbnull = dataTable.Columns(stencot).AllowDBNull.ToString
                Bunique = dataTable.Columns(stencot).Unique.ToString

                ' xử lý việc báo lỗi trên người dùng
                ' nhưng đây không nên dùng hàm này vì khi hàng bị lỗi mà chưa sửa ( ở DataAccess tự động sửa hoặc chi thế)
                ' thì khi ta hiển thị đó vẫn không xóa được những dòng đã tồn tại  vì khi ta đổ dữ liệu lên thì nó đã là
                ' exist
                Try
                    ' Only the String check is inside the Try. If it throws, for example because
                    ' the grid has no cell for a table column, the method exits before RowError is
                    ' written.
                    If namespaceStringKieuDuLieu = "System.String" Then
                        If IsDBNull(e.Row.Cells(stencot).Value) And Ballowdbnull = "False" Then
                            rowError = "Dòng dữ liệu bị lỗi"
                            cellError = "Ô dữ liệu bị lỗi"
                            dtvrow.Row.SetColumnError(stencot, cellError)
                        Else
                            cellError = ""
                            dtvrow.Row.SetColumnError(stencot, cellError)
                        End If

                    End If
                Catch ex As Exception
                    Exit Sub
                End Try
                If namespaceStringKieuDuLieu = "System.DateTime" Then
                    ' IsDate is False for DBNull, so a required DateTime column holding DBNull is
                    ' marked.
                    If Not IsDate(e.Row.Cells(stencot).Value) And Ballowdbnull = "False" Then
                        rowError = "Dòng dữ liệu bị lỗi"
                        cellError = "Ô dữ liệu bị lỗi"
                        dtvrow.Row.SetColumnError(stencot, cellError)

                    Else
                        cellError = ""
                        dtvrow.Row.SetColumnError(stencot, cellError)

                    End If
                End If

                If namespaceStringKieuDuLieu = "System.Double" Or namespaceStringKieuDuLieu = "System.Decimal" Or namespaceStringKieuDuLieu = "System.Int16" Or namespaceStringKieuDuLieu = "System.Int32" Or namespaceStringKieuDuLieu = "System.Int64" Then
                    ' IsNumeric is False for DBNull. A required Int32 column holding DBNull is
                    ' marked; one holding 5 has its error cleared.
                    If Not IsNumeric(e.Row.Cells(stencot).Value) And Ballowdbnull = "False" Then
                        rowError = "Dòng dữ liệu bị lỗi"
                        cellError = "Ô dữ liệu bị lỗi"
                        dtvrow.Row.SetColumnError(stencot, cellError)
                    Else
                        cellError = ""
                        dtvrow.Row.SetColumnError(stencot, cellError)
                    End If
                End If


                ' Runs after the type checks and only marks, never clears, so its mark wins.
                ' Example: a nullable String column listed by setCotBatLoi that holds DBNull is
                ' cleared above and then marked here.
                For i As Integer = 0 To InitializeRowlstLoi.Count - 1
                    If stencot.Equals(InitializeRowlstLoi.Item(i).ToString) Then
                        If IsDBNull(e.Row.Cells(stencot).Value) Then
                            rowError = "Dòng dữ liệu bị lỗi"
                            cellError = "Ô dữ liệu bị lỗi"
                            dtvrow.Row.SetColumnError(stencot, cellError)
                        End If
                    End If

                Next


            Next
        End If
        ' Non-empty when any column was marked in this pass.
        dtvrow.Row.RowError = rowError

    End Sub
    Public Sub setThemCotUnique(ByVal tên_cột_unique As String)
        ' Columns named here are checked for duplicates when the user leaves the cell.
        lstUnique.Add(tên_cột_unique)
    End Sub
    ''' <summary>
    ''' giải quyết việc user bỏ qua dữ liệu ở 1 cell ( dữ liệu tự động bắn về cell cũ)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub setBeforeCellDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Cancelling e keeps the current cell active. Each failed check shows a message, cancels
        ' and returns.
        Dim ugrid As UltraGrid = CType(sender, UltraGrid)
        Dim sCotKey As String
        Dim sCotHead As String
        Dim cophepnull As String
        Dim ugrid_ugdc As UltraGridColumn
        ' Rows with Index -1, such as the add-row template, are not checked.
        If ugrid.ActiveRow.Index = -1 Then Exit Sub

        Try
            sCotKey = ActiveCell.Column.Key
            sCotHead = ActiveCell.Column.Header.Caption
            ' The value is checked against dataTable through ObjUtils and against this grid
            ' through M_Ultragrid; if either returns True, leaving the cell is cancelled. The
            ' null, setCotBatLoi and dropdown checks below are skipped for these columns.
            If lstUnique.Contains(sCotKey) Then
                If New ObjUtils().getKiemTraItemTrongDatatable(dataTable, ugrid.ActiveRow.Cells(sCotKey).Value, sCotKey) Then
                    MessageBox.Show("'" & sCotHead & "' đã tồn tại , bạn phải chọn giá trị khác !!!", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End If

                If M_Ultragrid.getKiemTraItemTrongUltragrid(Me, Me.ActiveRow.Cells(sCotKey).Value, sCotKey) Then
                    MessageBox.Show("'" & sCotHead & "' đã tồn tại , bạn phải chọn giá trị khác !!!", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End If

            Else
                ' Columns(sCotKey) gives Nothing for a grid column that is not in dataTable.
                ' Reading AllowDBNull then throws, and the outer Catch lets the cell deactivate
                ' without checks.
                cophepnull = dataTable.Columns(sCotKey).AllowDBNull.ToString
                If IsDBNull(ugrid.ActiveRow.Cells(sCotKey).Value) And cophepnull = "False" Then
                    If IsDBNull(ugrid.ActiveRow.Cells(sCotKey).Value) And cophepnull = "False" Then
                        MessageBox.Show("'" & sCotHead & "' không thể rỗng !!!", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                ' A column listed by setCotBatLoi cannot be left as DBNull, even when its
                ' DataColumn allows it.
                If InitializeRowlstLoi.Contains(sCotKey) Then
                    If IsDBNull(ugrid.ActiveRow.Cells(sCotKey).Value) Then
                        MessageBox.Show("'" & sCotHead & "' không thể rỗng !!!", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If


                ' Same dropdown check as in BeforeExitEditMode, but run when the cell is left
                ' instead of when editing ends.
                For i As Integer = 0 To obj.getListObject.Count - 1

                    Try
                        If CType(obj.getListObject.Item(i), ObjUtils).getObjectType = ObjUtils._UltraDropDown Then
                            Dim sCell As String = (CType(obj.getListObject.Item(i), ObjUtils).getCell)
                            Dim ssKey As Object = CType(CType(obj.getListObject.Item(i), ObjUtils).getObject, UltraDropDown).ValueMember
                            Dim dt_Input As DataTable = (CType(obj.getListObject.Item(i), ObjUtils).getObj_datatable)
                            If sCotKey = sCell Then
                                If Not obj.getKiemTraItemTrongDatatable(dt_Input, ugrid.ActiveRow.Cells(sCotKey).Value, ssKey) And ugrid.ActiveRow.Cells(sCotKey).IsActiveCell Then
                                    MessageBox.Show("'" & sCotHead & "' không đúng , bạn phải chọn giá trị khác !!!", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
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
        Catch ex As Exception
            ' Any exception lets the cell deactivate.
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Walks the active row's columns, but a dropdown column fails only when it is also the active
    ''' cell, so in effect only the active cell is checked against its registered table. The message
    ''' uses the caption of the last visible column visited. An exception ends the function with the
    ''' default False.
    ''' </summary>
    Public Function checkRowActiveUltraGrid() As Boolean
        Dim c As UltraGridColumn
        Dim sCotTenHead As String
        For i As Integer = 0 To Me.ActiveRow.Band.Columns.Count - 1
            c = Me.ActiveRow.Band.Columns(i)
            If Not c.Hidden Then
                sCotTenHead = c.Header.Caption

            End If
            For j As Integer = 0 To obj.getListObject.Count - 1
                Try
                    If CType(obj.getListObject.Item(j), ObjUtils).getObjectType = ObjUtils._UltraDropDown Then
                        Dim sCell As String = (CType(obj.getListObject.Item(j), ObjUtils).getCell)
                        Dim ssKey As Object = CType(CType(obj.getListObject.Item(j), ObjUtils).getObject, UltraDropDown).ValueMember
                        Dim dt_Input As DataTable = (CType(obj.getListObject.Item(j), ObjUtils).getObj_datatable)
                        If c.Key = sCell Then
                            If Not obj.getKiemTraItemTrongDatatable(dt_Input, Me.ActiveRow.Cells(c.Key).Value, ssKey) And Me.ActiveRow.Cells(c.Key).IsActiveCell Then
                                MessageBox.Show("'" & sCotTenHead & "' không đúng , bạn phải chọn giá trị khác !!!", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Return False
                            End If

                        End If

                    End If
                Catch ex As Exception
                    Exit Function
                End Try

            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' tối ưu giao diện 1 ultragrid giống 1 dataGrid
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub setTimKiemTrenCotUltraGrid()
        ' Adds a filter row whose filters apply while the user types. Numeric and DateTime columns
        ' default to Equals with a combo of values; all other columns default to Contains.
        Me.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        Me.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
        Me.DisplayLayout.Override.FilterOperandDropDownItems = FilterOperandDropDownItems.Like
        Me.DisplayLayout.Override.FilterEvaluationTrigger = FilterEvaluationTrigger.OnCellValueChange

        Dim i As Integer
        For i = 0 To Me.Rows.Band.Columns.Count - 1
            If Me.Rows.Band.Columns(i).DataType.FullName = "System.DateTime" Or _
                Me.Rows.Band.Columns(i).DataType.FullName = "System.Double" Or _
                Me.Rows.Band.Columns(i).DataType.FullName = "System.Decimal" Or _
                Me.Rows.Band.Columns(i).DataType.FullName = "System.Int16" Or _
                Me.Rows.Band.Columns(i).DataType.FullName = "System.Int32" Or _
                Me.Rows.Band.Columns(i).DataType.FullName = "System.Int64" Then
                Try
                    Me.Rows.Band.Columns(i).FilterOperatorDefaultValue = FilterOperatorDefaultValue.Equals

                    Me.Rows.Band.Columns(i).FilterOperandStyle = FilterOperandStyle.Combo
                Catch ex As Exception
                    MessageBox.Show("lỗi 'setTimKiemTrenCotme' !!!")

                End Try
            Else
                Me.Rows.Band.Columns(i).FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
            End If
        Next

    End Sub

    ''' <summary>
    ''' hàm truyền dataView vào bindingSource
    ''' </summary>
    ''' <param name="sColumn">tên cột</param>
    ''' <param name="sValue">giá trị cột</param>
    ''' <remarks></remarks>
    Public Sub setFilterBindingSource(ByVal sColumn As String, ByVal sValue As String)
        ' Replaces any earlier filter with an equality test: the value A'B becomes ='A''B'. The
        ' column name is inserted as given.
        binding.Filter = sColumn & " ='" & Replace(sValue, "'", "''") & "'"
    End Sub
    ''' <summary>
    ''' hàm đấy xuống dòng cuối cùng ultragrid
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub setMoveLast()
        ' Moves the binding to its last item and scrolls the grid's last row into view. The scroll
        ' is skipped when the grid has no rows.
        binding.MoveLast()
        If Me.Rows.Count > 0 Then Me.ActiveRowScrollRegion.ScrollRowIntoView(Me.Rows(Me.Rows.Count - 1))

    End Sub
    ''' <summary>
    ''' Unlike the other overload, this one does not set AllowRowFiltering. lst names numeric or
    ''' DateTime columns that should default to Contains instead of Equals. A String column in lst
    ''' changes nothing, because it already uses Contains.
    ''' </summary>
    Public Sub setTimKiemTrenCotUltraGrid(ByVal lst As ArrayList)
        Me.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
        Me.DisplayLayout.Override.FilterOperandDropDownItems = FilterOperandDropDownItems.Like
        Me.DisplayLayout.Override.FilterEvaluationTrigger = FilterEvaluationTrigger.OnCellValueChange

        Dim i, j As Integer
        For i = 0 To Me.Rows.Band.Columns.Count - 1
            If Me.Rows.Band.Columns(i).DataType.FullName = "System.DateTime" Or _
                Me.Rows.Band.Columns(i).DataType.FullName = "System.Double" Or _
                Me.Rows.Band.Columns(i).DataType.FullName = "System.Decimal" Or _
                Me.Rows.Band.Columns(i).DataType.FullName = "System.Int16" Or _
                Me.Rows.Band.Columns(i).DataType.FullName = "System.Int32" Or _
                Me.Rows.Band.Columns(i).DataType.FullName = "System.Int64" Then
                Try
                    Me.Rows.Band.Columns(i).FilterOperatorDefaultValue = FilterOperatorDefaultValue.Equals

                    Me.Rows.Band.Columns(i).FilterOperandStyle = FilterOperandStyle.Combo
                Catch ex As Exception
                    MessageBox.Show("lỗi 'setTimKiemTrenCotUltraGrid' !!!")

                End Try


                For j = 0 To lst.Count - 1
                    Dim s As String = lst(j).ToString
                    If Me.Rows.Band.Columns(i).Key = s Then
                        Me.Rows.Band.Columns(i).FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
                    End If
                Next
            Else
                Me.Rows.Band.Columns(i).FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
            End If
        Next

    End Sub

    ''' <summary>
    ''' mở danh sách xổ xuống khi ô có UltraDropDown được kích hoạt
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub setAfterCellActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' When the active cell is in a registered dropdown column, this opens its list. Only if
        ' that succeeds is the dropdown rebound to its registered table, removing a quick-search
        ' view, and recorded in udd. Cells.Exists skips entries whose column is not in the active
        ' row's band.
        Dim ugrid As IUltraGrid = CType(sender, IUltraGrid)
        Dim dt_Input As DataTable
        Dim sCell As String
        If Not ugrid.ActiveRow.Index = -1 Then
            For i As Integer = 0 To obj.getListObject.Count - 1
                If CType(obj.getListObject.Item(i), ObjUtils).getObjectType = ObjUtils._UltraDropDown Then
                    sCell = (CType(obj.getListObject.Item(i), ObjUtils).getCell)
                    dt_Input = (CType(obj.getListObject.Item(i), ObjUtils).getObj_datatable)
                    If ugrid.ActiveRow.Cells.Exists(sCell) Then
                        If ugrid.ActiveRow.Cells(sCell).IsActiveCell Then

                            If ugrid.PerformAction(UltraGridAction.EnterEditModeAndDropdown) Then
                                Dim idd As IUltraDropDown = CType(CType(obj.getListObject.Item(i), ObjUtils).getObject, IUltraDropDown)
                                idd.DataSource = dt_Input
                                udd = idd
                            End If
                        End If
                    End If
                End If
            Next


        End If
    End Sub


    ''' <summary>
    ''' có tác dụng chỉ giá trị mặc định cho 1 cột nào đó
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub setAfterRowInsert(ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs)
        ' For each dataTable column that has an entry in htMacDinh, the value is written into the
        ' new row; grid columns missing from dataTable get no default. dataTable must be set
        ' before rows are inserted, because its Columns are read directly. Failures are shown and
        ' the loop continues.
        Dim column As DataColumn
        Dim dic As DictionaryEntry
        For Each column In dataTable.Columns
            stencot = column.ColumnName
            For Each dic In htMacDinh
                If dic.Key = stencot Then
                    Try
                        e.Row.Cells(stencot).Value = dic.Value
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)

                    End Try

                End If
            Next

        Next
    End Sub

    ''' <summary>
    ''' tạo ra chức năng khi ta chọn 1 trong 1 dropdown khác thì giữ liệu sẽ tự động hiển thị ở cell đó
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub setCellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs)

        ' Shift-search columns are skipped so typing in them does not filter; they filter when
        ' Shift is pressed.
        If Not getContainsSearchtoShift(Me.ActiveCell.Column.Key) Then
            Dim dt_Input As DataTable
            Dim sCell As String
            Dim ugrid As IUltraGrid = CType(sender, IUltraGrid)
            For i As Integer = 0 To obj.getListObject.Count - 1
                dt_Input = (CType(obj.getListObject.Item(i), ObjUtils).getObj_datatable)

                If CType(obj.getListObject.Item(i), ObjUtils).getObjectType = ObjUtils._UltraDropDown Then
                    sCell = (CType(obj.getListObject.Item(i), ObjUtils).getCell)
                    If ugrid.ActiveRow.Cells.Exists(sCell) Then
                        ' While the list is closed, each change commits the row to the data source
                        ' at once. While the list is open, the commit waits.
                        If ugrid.ActiveRow.Cells(sCell).IsActiveCell And ugrid.ActiveRow.Cells(sCell).DroppedDown = False Then
                            '' xử lý ở đây được với việc không lưu trùng dữ liệu trên 1 hàng
                            ugrid.PerformAction(UltraGridAction.CommitRow)
                        End If

                        ' Quick search runs only when the last key passed through getKeyDown with
                        ' a True result, and it uses the trimmed cell text.
                        If ugrid.ActiveRow.Cells(sCell).IsActiveCell And KeyDownFlag = True Then
                            Dim udd1 As UltraDropDown = CType(CType(obj.getListObject.Item(i), ObjUtils).getObject, UltraDropDown)
                            setUltraDropDownTimKiemNhanh(dt_Input, udd1, ugrid.ActiveRow.Cells(sCell).Text.Trim)
                        End If
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Builds one RowFilter clause per searchable column, joined by " or ", with a trailing " or "
    ''' that the caller removes. For the text 12, an Int32 column Id gives Id = 12 or, and a String
    ''' column Ten gives Ten like '%12%' or. Text that is not numeric turns numeric columns into a
    ''' LIKE on their converted text. Other column types add nothing.
    ''' </summary>
    Private Function getViewSQL(ByVal dt As DataTable, ByVal svalue As String) As String
        Dim sFilter As String = ""
        For i As Integer = 0 To dt.Columns.Count - 1
            Try
                ' Text that IsDate accepts matches DateTime columns by the date written as
                ' yyyy-MM-dd; other text matches them with LIKE on the converted text. Single
                ' quotes in the patterns are doubled.
                If dt.Columns.Item(i).DataType.ToString = "System.DateTime" Or dt.Columns.Item(i).DataType.ToString = "System.Date" Then
                    If IsDate(svalue) Then
                        sFilter &= dt.Columns.Item(i).ColumnName & " = '" & Format(CDate(svalue), "yyyy-MM-dd") & "' or "
                    Else
                        sFilter &= "CONVERT(" & dt.Columns.Item(i).ColumnName & ", System.String) LIKE '%" & Replace(svalue, "'", "''") & "%' or "
                    End If

                End If

                If dt.Columns.Item(i).DataType.ToString = "System.Double" Or _
                dt.Columns.Item(i).DataType.ToString = "System.Decimal" Or _
                dt.Columns.Item(i).DataType.ToString = "System.Int16" Or _
                dt.Columns.Item(i).DataType.ToString = "System.Int32" Or _
                dt.Columns.Item(i).DataType.ToString = "System.Int64" Then
                    If IsNumeric(svalue) Then
                        sFilter &= dt.Columns.Item(i).ColumnName & " = " & svalue & " or "
                    Else
                        sFilter &= "CONVERT(" & dt.Columns.Item(i).ColumnName & ", System.String) LIKE '%" & Replace(svalue, "'", "''") & "%' or "
                    End If
                End If

                If dt.Columns.Item(i).DataType.ToString = "System.String" Then
                    sFilter &= dt.Columns.Item(i).ColumnName & " like '%" & Replace(svalue, "'", "''") & "%' or "
                End If
            Catch ex As Exception
                ' An exception shows its message and stops building, so the clauses built so far
                ' are returned.
                MessageBox.Show(ex.Message)
                Exit For
            End Try

        Next
        Return sFilter
    End Function
    ''' <summary>
    ''' Dùng cho tìm kiếm nhanh
    ''' </summary>
    ''' <param name="data">DataSourse</param>
    ''' <param name="udd">UltraDropDown</param>
    ''' <param name="sText">Text cần tìm</param>
    ''' <remarks></remarks>
    Private Sub setUltraDropDownTimKiemNhanh(ByVal data As DataTable, ByVal udd As UltraDropDown, ByVal sText As String)
        ' After Trim the string ends in "or", and those two characters are cut: "A like '%x%' or B
        ' like '%x%' or " becomes "A like '%x%' or B like '%x%' ". With no searchable column the
        ' filter is empty and every row shows. The dropdown stays bound to the filtered view until
        ' setAfterCellActivate or getKeyDown rebinds the table. If the DataView cannot parse the
        ' filter, the catch shows the generated text.
        Dim sSQL As String

        Try

            Dim dataV As New DataView(data)

            sSQL = getViewSQL(data, sText).Trim
            If sSQL.EndsWith("or") Then
                sSQL = sSQL.Substring(0, sSQL.Length - 2)
            End If
            dataV.RowFilter = sSQL

            If dataV Is Nothing Then
            Else
                udd.DataSource = dataV
            End If
        Catch ex As Exception
            MessageBox.Show(sSQL)
        End Try


    End Sub
    ''' <summary>
    ''' When a registered dropdown's list closes in its column, each hashtable entry copies the
    ''' dropdown's active-row column named by the key into the grid column named by the value. For
    ''' example, an entry Ten to TenSP copies the dropdown's Ten into the row's TenSP. Pairs that
    ''' fail, for example when the dropdown has no active row, are skipped.
    ''' </summary>
    Public Sub setAfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs)
        If AfterCellListCloseUpOn Then
            Dim ugrid As IUltraGrid = CType(sender, IUltraGrid)
            Dim dt_Input As DataTable
            Dim sCell As String
            Dim udd As UltraDropDown
            Dim ht As Hashtable
            For i As Integer = 0 To obj.getListObject.Count - 1
                dt_Input = (CType(obj.getListObject.Item(i), ObjUtils).getObj_datatable)
                If CType(obj.getListObject.Item(i), ObjUtils).getObjectType = ObjUtils._UltraDropDown Then
                    sCell = (CType(obj.getListObject.Item(i), ObjUtils).getCell)
                    udd = CType(obj.getListObject.Item(i), ObjUtils).getObject
                    ht = CType(obj.getListObject.Item(i), ObjUtils).getHashTable
                    If Me.ActiveRow.Cells(sCell).IsActiveCell Then
                        If ht Is Nothing = False Then
                            Dim myHashEnumerator As IDictionaryEnumerator = ht.GetEnumerator()
                            Dim myEntry As DictionaryEntry
                            While myHashEnumerator.MoveNext()
                                myEntry = CType(myHashEnumerator.Current, DictionaryEntry)
                                Try
                                    Me.ActiveRow.Cells(myEntry.Value.ToString).Value = udd.ActiveRow.Cells(myEntry.Key.ToString).Value
                                Catch ex As Exception

                                End Try
                            End While
                        End If
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' setDatasource  
    ''' </summary>
    ''' <remarks></remarks>
    Public Function getRefresh() As Boolean
        ' The binding position is kept across the refill and restored afterwards, so the same
        ' index is selected, not necessarily the same record. Rows are not cleared before fill.
        ' The cursor is reset on both paths.
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Dim pos As Integer
        Try
            pos = binding.Position()
            adapter.fill(dataTable)

            binding.Position = pos

            If LuuXongKhongChoThemDongFlag Then
                Me.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            End If
        Catch ex As Exception
            Me.Cursor = Windows.Forms.Cursors.Default
            Return False
        End Try
        Me.Cursor = Windows.Forms.Cursors.Default
        Return True
    End Function

    ''' <summary>
    ''' thao tác lưu thông thường (hỏi người dùng ) cho phép 2 cách lưu thông thường & lưu ngầm
    ''' </summary>
    ''' <remarks></remarks>
    Public Function getLuu() As Boolean
        ' Ending edit mode, UpdateData and EndEdit push pending grid edits into the table before
        ' HasChanges is read. If any of these throws, CancelEdit drops the current row edit.
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Try
            PerformAction(UltraGridAction.ExitEditMode)
            Me.UpdateData()

            binding.EndEdit()
        Catch ex As Exception
            binding.CancelEdit()
        End Try

        ' HasChanges covers every table in the DataSet, while Update writes only dataTable. On No,
        ' RejectChanges discards every unsaved change in the DataSet and the function still
        ' returns True. A successful save locks the grid.
        If dataset.HasChanges Then
            If MessageBox.Show("Bạn có muốn 'Lưu' không ?", m_sTieuDe, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                Try
                    adapter.Update(dataTable)
                    If LuuXongKhongChoThemDongFlag Then
                        Me.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    End If
                    Me.Cursor = Windows.Forms.Cursors.Default
                    setReadonly(True)
                    Return True
                Catch ex As Exception
                    MessageBox.Show("lỗi lưu :" & ex.Message, m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Cursor = Windows.Forms.Cursors.Default
                    Return False
                End Try
            Else
                dataset.RejectChanges()
                Me.Cursor = Windows.Forms.Cursors.Default
                Return True
            End If
        Else
            ' With nothing to save, a message is shown and False is returned.
            MessageBox.Show("Chưa có thông tin để 'Lưu'!!!", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Windows.Forms.Cursors.Default
            Return False
        End If
    End Function

    ''' <summary>
    ''' Unlocks the grid, adds a new row through setFocusCell(Me) and returns that call's result.
    ''' </summary>
    Public Function getTaoMoi() As Boolean
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        setReadonly(False)
        If setFocusCell(Me) Then
            Me.Cursor = Windows.Forms.Cursors.Default
            Return True
        Else
            Me.Cursor = Windows.Forms.Cursors.Default
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same commit steps as getLuu, but without asking, locking the grid or changing AllowAddNew.
    ''' Returns False when nothing changed or the update fails.
    ''' </summary>
    Public Function getLuuNgam() As Boolean
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        Try
            PerformAction(UltraGridAction.ExitEditMode)
            Me.UpdateData()

            binding.EndEdit()
        Catch ex As Exception
            binding.CancelEdit()
        End Try
        If dataset.HasChanges Then
            Try
                adapter.Update(dataTable)
                Me.Cursor = Windows.Forms.Cursors.Default
                Return True
            Catch ex As Exception
                MessageBox.Show("lỗi 'Lưu ngầm' :" & ex.Message, m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Windows.Forms.Cursors.Default
                Return False
            End Try
        Else
            Me.Cursor = Windows.Forms.Cursors.Default
            Return False
        End If

    End Function

    ''' <summary>
    ''' Needs setUltraComboEditor to have been called first. Returns the default False.
    ''' </summary>
    Public Function getThoat() As Boolean

        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        uce.CloseEditorButtonDropDowns()

        Me.Cursor = Windows.Forms.Cursors.Default

    End Function
    ''' <summary>
    ''' xóa một hoặc nhiều dòng đang chọn và cập nhật xuống dữ liệu
    ''' </summary>
    ''' <remarks></remarks>
    Public Function getXoa() As Boolean
        ' pos is read before deleting so the previous row can be selected afterwards. When more
        ' than one row is selected, the grid's DeleteRows action runs with its prompt; otherwise
        ' the active row is deleted. With no active row, an error message is shown and False is
        ' returned. In both cases EndEdit and Update then write the deletion.
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Dim pos As Integer = binding.Position
        If Me.Selected.Rows.Count > 1 Then
            PerformAction(UltraGridAction.DeleteRows)

            Try
                binding.EndEdit()
                adapter.Update(dataTable)
                Me.Cursor = Windows.Forms.Cursors.Default
            Catch ex As Exception
                MessageBox.Show("lỗi 'Xóa nhiều dòng' :" & ex.Message, m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Windows.Forms.Cursors.Default
                Return False
            End Try
        Else

            Try
                Me.ActiveRow.Delete()
            Catch ex As Exception
                MessageBox.Show("Bạn chưa chọn dòng để xóa" & ex.Message, m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Windows.Forms.Cursors.Default
                Return False

            End Try


            Try
                binding.EndEdit()
                adapter.Update(dataTable)
                Me.Cursor = Windows.Forms.Cursors.Default
            Catch ex As Exception
                MessageBox.Show("lỗi xóa một dòng :" & ex.Message)
                Me.Cursor = Windows.Forms.Cursors.Default
                Return False

            End Try


        End If

        ' After deleting at binding position 3, the row at index 2 is activated; after deleting at
        ' position 0, the first row is. Position -1 shows a message but still returns True.
        ' Failures while reselecting, such as an empty grid, are ignored.
        If pos = -1 Then
            MessageBox.Show("Bạn chưa chọn dòng để xóa", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else
            Try
                If pos = 0 Then
                    binding.Position = 0
                    Me.ActiveRow = Me.Rows(0)
                Else
                    binding.Position = pos - 1
                    Me.ActiveRow = Me.Rows(pos - 1)

                End If
            Catch ex As Exception

            End Try

        End If
        Return True


    End Function

    Public Sub setGroupBy(ByVal cellName As String)
        ' Switches to group-by view, adds the column as an ascending group-by column, then expands
        ' every group, including nested ones.
        Me.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
        Me.DisplayLayout.Bands(0).SortedColumns.Add(cellName, False, True)
        Me.Rows.ExpandAll(True)
    End Sub
    Public Sub setClearGroupBy()
        ' Removes the group-by columns and returns to the vertical view.
        Me.DisplayLayout.ClearGroupByColumns()
        Me.DisplayLayout.ViewStyleBand = ViewStyleBand.Vertical
    End Sub

    Public Sub setCapNhatDuLieuTucThoi()
        ' None of the methods here switches this back off.
        AfterExitEditModeOn = True
    End Sub

    Public Sub setAfterExitEditMode()
        ' A change counts only when both values are non-Nothing, are not the same object and are
        ' not Equal. Editing 5 to 7 saves. Two separately boxed 5s are different objects but
        ' Equal, so nothing is saved. DBNull to text saves, but a cell whose value was Nothing
        ' before editing never saves. Without an active cell the method exits early and
        ' origCellVal is not reset.
        Dim flagChanged As Boolean = False
        Dim currentCellVal As Object
        Try
            currentCellVal = Me.ActiveCell.Value
        Catch ex As Exception
            Exit Sub
        End Try
        'update when change a cell value
        If (Not currentCellVal Is origCellVal And Not origCellVal Is Nothing And Not currentCellVal Is Nothing) AndAlso (Not origCellVal.Equals(currentCellVal)) Then
            flagChanged = True
        End If

        If flagChanged Then
            getLuuNgam()
        End If
        'Mục đích: update khi CellValue đã thay đổi
        origCellVal = Nothing
    End Sub

    ''' <summary>
    ''' Kiểm tra có thay đổi dữ liệu không 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getCoThayDoiDuLieuKhong() As Boolean
        ' EndEdit runs first so a pending row edit counts as a change. A failure there is ignored
        ' and HasChanges is read anyway.
        Try
            binding.EndEdit()
        Catch ex As Exception
        End Try

        If dataset.HasChanges Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the key of the first band-0 column whose ValueList is this dropdown, or Nothing.
    ''' </summary>
    Private Function getCellofPositionUltraDropDownInGrid(ByVal utg As UltraGrid, ByVal udd As UltraDropDown) As String
        Dim uc As UltraGridColumn
        For Each uc In utg.DisplayLayout.Bands(0).Columns
            If uc.ValueList Is udd Then
                Return uc.Key
            End If
        Next
        Return Nothing

    End Function

    Public Sub setChoPhepMenuStrip()
        ' Menu items are looked up by name, so every name used here must exist in
        ' ContextMenuStrip1. This preset leaves the menu as designed except that saveXmlFile is
        ' hidden.
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ContextMenuStrip.Items("saveXmlFile").Visible = False
    End Sub

    Public Sub setChoPhepMenuStrip_SaveXml()
        ' Hides the data-entry items and leaves printer and saveXmlFile as designed.
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ContextMenuStrip.Items("TaoMoi").Visible = False
        Me.ContextMenuStrip.Items("Luu").Visible = False
        Me.ContextMenuStrip.Items("Xoa").Visible = False
        Me.ContextMenuStrip.Items("LamTuoi").Visible = False
        Me.ContextMenuStrip.Items("Thoat").Visible = False
        Me.ContextMenuStrip.Items("nhapnhanh").Visible = False
        Me.ContextMenuStrip.Items("nhaptungdong").Visible = False
    End Sub
    Public Sub setChoPhepMenuStrip(ByVal TaoMoi As Boolean, ByVal Luu As Boolean, ByVal Xoa As Boolean, ByVal printer As Boolean, ByVal LamTuoi As Boolean, ByVal Thoat As Boolean, ByVal NhapNhanh As Boolean, ByVal NhapTungDong As Boolean)
        ' Each flag sets one item's visibility; saveXmlFile is hidden whatever the flags are.
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        If TaoMoi Then
            Me.ContextMenuStrip.Items("TaoMoi").Visible = True
        Else
            Me.ContextMenuStrip.Items("TaoMoi").Visible = False
        End If
        If Luu Then
            Me.ContextMenuStrip.Items("Luu").Visible = True
        Else
            Me.ContextMenuStrip.Items("Luu").Visible = False
        End If
        If Xoa Then
            Me.ContextMenuStrip.Items("Xoa").Visible = True
        Else
            Me.ContextMenuStrip.Items("Xoa").Visible = False
        End If
        If LamTuoi Then
            Me.ContextMenuStrip.Items("LamTuoi").Visible = True
        Else
            Me.ContextMenuStrip.Items("LamTuoi").Visible = False
        End If
        If LamTuoi Then
            Me.ContextMenuStrip.Items("LamTuoi").Visible = True
        Else
            Me.ContextMenuStrip.Items("LamTuoi").Visible = False
        End If

        If Thoat Then
            Me.ContextMenuStrip.Items("Thoat").Visible = True
        Else
            Me.ContextMenuStrip.Items("Thoat").Visible = False
        End If
        If NhapNhanh Then
            Me.ContextMenuStrip.Items("nhapnhanh").Visible = True
        Else
            Me.ContextMenuStrip.Items("nhapnhanh").Visible = False
        End If
        If NhapTungDong Then
            Me.ContextMenuStrip.Items("nhaptungdong").Visible = True
        Else
            Me.ContextMenuStrip.Items("nhaptungdong").Visible = False
        End If
        If printer Then
            Me.ContextMenuStrip.Items("printer").Visible = True
        Else
            Me.ContextMenuStrip.Items("printer").Visible = False
        End If
        Me.ContextMenuStrip.Items("saveXmlFile").Visible = False

    End Sub
    Public Sub setChoPhepMenuStrip_In()
        ' Hides every item listed here, leaving printer as designed.
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ContextMenuStrip.Items("TaoMoi").Visible = False
        Me.ContextMenuStrip.Items("Luu").Visible = False
        Me.ContextMenuStrip.Items("Xoa").Visible = False
        Me.ContextMenuStrip.Items("LamTuoi").Visible = False
        Me.ContextMenuStrip.Items("Thoat").Visible = False
        Me.ContextMenuStrip.Items("nhapnhanh").Visible = False
        Me.ContextMenuStrip.Items("nhaptungdong").Visible = False
        Me.ContextMenuStrip.Items("saveXmlFile").Visible = False
    End Sub

    Public Sub setChoPhepMenuStrip_LamTuoi()
        ' Hides every item listed here, leaving LamTuoi as designed.
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ContextMenuStrip.Items("TaoMoi").Visible = False
        Me.ContextMenuStrip.Items("Luu").Visible = False
        Me.ContextMenuStrip.Items("Xoa").Visible = False
        Me.ContextMenuStrip.Items("printer").Visible = False
        Me.ContextMenuStrip.Items("Thoat").Visible = False
        Me.ContextMenuStrip.Items("nhapnhanh").Visible = False
        Me.ContextMenuStrip.Items("nhaptungdong").Visible = False
        Me.ContextMenuStrip.Items("saveXmlFile").Visible = False
    End Sub

    Public Sub setUltraComboEditor(ByVal uce As UltraComboEditor)
        ' getThoat and the Thoat menu item need this editor.
        Me.uce = uce
    End Sub

    Private Sub TaoMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaoMoi.Click
        getTaoMoi()
    End Sub

    Private Sub LamTuoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LamTuoi.Click
        getRefresh()

    End Sub
    Private Sub Luu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Luu.Click
        getLuu()
    End Sub
    Private Sub Thoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Thoat.Click
        ' Closes the combo editor's dropdowns. If setUltraComboEditor was never called, the call
        ' throws and a message asks for the editor.
        Try
            uce.CloseEditorButtonDropDowns()
        Catch ex As Exception
            MessageBox.Show("phải thêm uce !!!")
        End Try

    End Sub

    Private Sub Xoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Xoa.Click
        getXoa()
    End Sub

    ''' <summary>
    ''' dataTable từ Ultragrid
    ''' </summary>
    ''' <remarks></remarks>
    Public Function getDatatableTuIUltraGrid() As DataTable
        ' Copies the rows the filter leaves visible into a new table, writing each cell's display
        ' Text, which each DataColumn then converts; an empty Text in a column of another type than
        ' String is written as DBNull. Only String, Decimal, Double, integer and DateTime columns
        ' get a DataColumn, and values are placed by column key. Integer columns become Int32
        ' here.
        Dim dt As New DataTable()
        Dim row As UltraGridRow
        Dim cell As UltraGridCell
        Dim c As UltraGridColumn
        Dim newCol As DataColumn
        Dim newRow As DataRow
        Dim writeRow As Boolean = False

        For Each c In Me.DisplayLayout.Bands(0).Columns
            newCol = New DataColumn(c.Key)
            If c.DataType.ToString = "System.String" Then
                newCol.DataType = Type.GetType("System.String")
                dt.Columns.Add(newCol)
            End If

            If c.DataType.ToString = "System.Decimal" Then
                newCol.DataType = Type.GetType("System.Decimal")
                dt.Columns.Add(newCol)
            End If

            If c.DataType.ToString = "System.Double" Then
                newCol.DataType = Type.GetType("System.Double")
                dt.Columns.Add(newCol)
            End If

            If (c.DataType.ToString = "System.Int16" Or c.DataType.ToString = "System.Int32" Or c.DataType.ToString = "System.Int64") Then
                newCol.DataType = Type.GetType("System.Int32")
                dt.Columns.Add(newCol)
            End If

            If c.DataType.ToString = "System.DateTime" Then
                newCol.DataType = Type.GetType("System.DateTime")
                dt.Columns.Add(newCol)
            End If
        Next


        For Each row In Me.Rows
            newRow = dt.NewRow()

            If Not row.IsFilteredOut Then
                For Each cell In row.Cells
                    ' writeRow is set for any unfiltered row that has cells, even if none of its
                    ' columns was copied. Such a row is added with every field DBNull.
                    If dt.Columns.Contains(cell.Column.Key) Then newRow.Item(cell.Column.Key) = If(cell.Text = "" And dt.Columns(cell.Column.Key).DataType IsNot GetType(String), DBNull.Value, CObj(cell.Text))
                    writeRow = True
                Next
            End If


            If writeRow Then
                dt.Rows.Add(newRow)
                writeRow = False
            End If

        Next

        Return dt
    End Function

    ''' <summary>
    ''' Same as the parameterless overload, except the table is named sTableName and Boolean columns
    ''' are copied too.
    ''' </summary>
    Public Function getDatatableTuIUltraGrid(ByVal sTableName As String) As DataTable
        Dim dt As New DataTable(sTableName)
        Dim row As UltraGridRow
        Dim cell As UltraGridCell
        Dim c As UltraGridColumn
        Dim newCol As DataColumn
        Dim newRow As DataRow
        Dim writeRow As Boolean = False

        For Each c In Me.DisplayLayout.Bands(0).Columns
            newCol = New DataColumn(c.Key)
            If c.DataType.ToString = "System.String" Then
                newCol.DataType = Type.GetType("System.String")
                dt.Columns.Add(newCol)
            End If

            If c.DataType.ToString = "System.Decimal" Then
                newCol.DataType = Type.GetType("System.Decimal")
                dt.Columns.Add(newCol)
            End If

            If c.DataType.ToString = "System.Double" Then
                newCol.DataType = Type.GetType("System.Double")
                dt.Columns.Add(newCol)
            End If

            If (c.DataType.ToString = "System.Int16" Or c.DataType.ToString = "System.Int32" Or c.DataType.ToString = "System.Int64") Then
                newCol.DataType = Type.GetType("System.Int32")
                dt.Columns.Add(newCol)
            End If


            If c.DataType.ToString = "System.DateTime" Then
                newCol.DataType = Type.GetType("System.DateTime")
                dt.Columns.Add(newCol)
            End If

            If c.DataType.ToString = "System.Boolean" Then
                newCol.DataType = Type.GetType("System.Boolean")
                dt.Columns.Add(newCol)
            End If
        Next


        For Each row In Me.Rows
            newRow = dt.NewRow()

            If Not row.IsFilteredOut Then
                For Each cell In row.Cells
                    If dt.Columns.Contains(cell.Column.Key) Then newRow.Item(cell.Column.Key) = If(cell.Text = "" And dt.Columns(cell.Column.Key).DataType IsNot GetType(String), DBNull.Value, CObj(cell.Text))
                    writeRow = True
                Next
            End If


            If writeRow Then
                dt.Rows.Add(newRow)
                writeRow = False
            End If

        Next

        Return dt
    End Function

    Private Sub printer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printer.Click
        ' Points the print document at this grid and shows the preview dialog, from which the user
        ' prints.
        UltraGridPrintDocument1.Grid = Me
        UltraPrintPreviewDialog1.Document = UltraGridPrintDocument1
        Me.UltraPrintPreviewDialog1.ShowDialog()
    End Sub

    Public Function checkRowNull() As Boolean
        ' True when the last row holds DBNull in every column except one keyed id. With no rows,
        ' the function returns the default False.
        If Me.Rows.Count > 0 Then
            For j As Integer = 0 To Me.DisplayLayout.Bands(0).Columns.Count - 1
                MessageBox.Show(Me.Rows(Me.Rows.Count - 1).Cells.Item(j).Value.ToString)
                If Me.DisplayLayout.Bands(0).Columns(j).Key <> "id" Then
                    If Not IsDBNull(Me.Rows(Me.Rows.Count - 1).Cells.Item(j).Value) Then
                        Return False
                    End If
                End If
            Next
            Return True
        End If
    End Function
    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        getLuu()
    End Sub

    Private Sub Vua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        setGiaoDienVua()
    End Sub

    Private Sub TuDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        setGiaoDienTuDong()
    End Sub

    Private Sub TuyBien_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        setGiaoDienTuyBien()
    End Sub

    Private Sub saveXmlFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveXmlFile.Click
        ' The file is written in SaveFileDialog1_FileOk after the user confirms a name.
        SaveFileDialog1.InitialDirectory = Application.ExecutablePath
        SaveFileDialog1.ShowDialog()
    End Sub

    Private Sub openSaveFileXml()
        ' Same as the menu item; F12 in IUltraGrid_KeyDown calls it.
        SaveFileDialog1.InitialDirectory = Application.ExecutablePath
        SaveFileDialog1.ShowDialog()
    End Sub


    ''' <summary>
    ''' Create ra fileXml đặt trên thư mục cũa thư mục chạy
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        ' ".xml" is appended to the chosen name, so layout.xml is saved as layout.xml.xml.
        ' FileMode.Create overwrites an existing file. The whole layout is saved, including every
        ' property category.
        Dim fs As New IO.FileStream(SaveFileDialog1.FileName & ".xml", IO.FileMode.Create)
        fs.Seek(0, IO.SeekOrigin.Begin)
        Me.DisplayLayout.Save(fs, PropertyCategories.All)
        fs.Close()

    End Sub

    ''' <summary>
    ''' Nhập nhanh đọc datatableName.xml lên và sử dụng
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NhapNhanh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NhapNhanh.Click
        Try
            ' Loads the layout from xml\<table name>.xml under the startup folder. A missing
            ' dataTable, a missing file and an unreadable layout all end in the same message.
            Dim path As String = Application.StartupPath() & "\xml\" & Me.dataTable.TableName & ".xml"
            Using fs As New IO.FileStream(path, IO.FileMode.Open)
                fs.Seek(0, IO.SeekOrigin.Begin)
                Me.DisplayLayout.Load(fs)
            End Using
        Catch ex As Exception
            MessageBox.Show("xem lại file xml")
        End Try

    End Sub

    Private Sub NhapTungDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NhapTungDong.Click
        Try
            ' Loads xml\<table name>_cv.xml, then runs setGiaoDien_Doi_ThongTin after the load, so
            ' its settings override the loaded ones.
            Dim path As String = Application.StartupPath() & "\xml\" & Me.dataTable.TableName & "_cv.xml"
            Using fs As New IO.FileStream(path, IO.FileMode.Open)
                fs.Seek(0, IO.SeekOrigin.Begin)
                Me.DisplayLayout.Load(fs)
            End Using
            setGiaoDien_Doi_ThongTin()
        Catch ex As Exception
            MessageBox.Show("xem lại file xml_cv")
        End Try

    End Sub

    Public Sub setTimKiemTheoShift(ByVal cột_tìm_kiếm_theo_shift As String)
        ' Names one column for Shift search. getContainsSearchtoShift matches names exactly and
        ' case-sensitively.
        lstSearchShift.Add(cột_tìm_kiếm_theo_shift)
    End Sub
    Public Sub setTimKiemTheoShift()
        ' Adds every dataTable column, so dataTable must be set first. Calling it twice adds
        ' duplicates, which change nothing.
        For i As Integer = 0 To dataTable.Columns.Count - 1
            lstSearchShift.Add(dataTable.Columns.Item(i).ColumnName)
        Next

    End Sub
    Private Function getContainsSearchtoShift(ByVal sCellActive As String) As Boolean

        If lstSearchShift.Contains(sCellActive) Then
            Return True
        End If

        Return False

    End Function
    ''' <summary>
    ''' Same filtering as setCellChange, but started by Shift. KeyDownFlag still holds the previous
    ''' key's result here, because IUltraGrid_KeyDown stores getKeyDown's value only after this
    ''' returns. After an Up or Down press, Shift does not filter. Any exception ends the search
    ''' without a message.
    ''' </summary>
    Private Sub setTimKiemShift()

        Try
            Dim dt_Input As DataTable
            Dim sCell As String
            Dim ugrid As IUltraGrid = Me
            For i As Integer = 0 To obj.getListObject.Count - 1
                dt_Input = (CType(obj.getListObject.Item(i), ObjUtils).getObj_datatable)

                If CType(obj.getListObject.Item(i), ObjUtils).getObjectType = ObjUtils._UltraDropDown Then
                    sCell = (CType(obj.getListObject.Item(i), ObjUtils).getCell)
                    If ugrid.ActiveRow.Cells.Exists(sCell) Then
                        If ugrid.ActiveRow.Cells(sCell).IsActiveCell And ugrid.ActiveRow.Cells(sCell).DroppedDown = False Then
                            '' xử lý ở đây được với việc không lưu trùng dữ liệu trên 1 hàng
                            ugrid.PerformAction(UltraGridAction.CommitRow)
                        End If

                        If ugrid.ActiveRow.Cells(sCell).IsActiveCell And KeyDownFlag = True Then
                            Dim udd1 As UltraDropDown = CType(CType(obj.getListObject.Item(i), ObjUtils).getObject, UltraDropDown)
                            setUltraDropDownTimKiemNhanh(dt_Input, udd1, ugrid.ActiveRow.Cells(sCell).Text.Trim)
                        End If
                    End If
                End If


            Next
        Catch ex As Exception

        End Try
    End Sub


End Class
End Namespace
