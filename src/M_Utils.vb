' Shared helpers for month-based dates, year-month ids, Infragistics grids and Vietnamese text,
' with no state kept between calls. The first-day and last-day-of-month functions are the base for
' the previous-month helpers and for setThoiGian, which fills a from/to pair of date editors from
' a period code. getDatatableFromUltraGrid copies the visible top-level rows of a grid into a
' typed DataTable. getIndexFromDataTable looks up a row by its text value, and
' getLoaiBoDauTiengViet strips Vietnamese diacritics through a lookup table.
Namespace Grid
Module M_Utils
#Region "DOI NGAY"
    ''' <summary>
    ''' Day and time of day are ignored, so 15 March 2023 against 1 March 2024 gives False because
    ''' the years differ.
    ''' </summary>
    Public Function getNgayCoThuocThangKhong(ByVal ngay As Date, ByVal thang As Date) As Boolean
        If ngay.Month = thang.Month And ngay.Year = thang.Year Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' DaysInMonth accounts for leap years, so any date in February 2024 gives 29 February 2024;
    ''' the time of day is dropped.
    ''' </summary>
    Public Function getNgayCuoiThang(ByVal ngay As Date) As Date
        Return New Date(ngay.Year, ngay.Month, DateTime.DaysInMonth(ngay.Year, ngay.Month))
    End Function

    Public Function getNgayDauThang(ByVal ngay As Date) As Date
        Return New Date(ngay.Year, ngay.Month, 1)
    End Function

    ''' <summary>
    ''' The month is padded to two digits, so March 2024 gives "202403" and the ids sort correctly
    ''' as text.
    ''' </summary>
    Public Function getRecycleId(ByVal ngay As Date) As String
        Return ngay.Year.ToString + Format(ngay.Month, "00")
    End Function

    ''' <summary>
    ''' Rebuilding from Year, Month and Day drops the time part, so 1 March 2024 14:30 gives 29
    ''' February 2024 at midnight.
    ''' </summary>
    Public Function getNgayTruoc(ByVal ngay As Date) As Date
        Dim d As Date = DateAdd(DateInterval.Day, -1, ngay)
        Return New Date(d.Year, d.Month, d.Day)
    End Function
    ''' <summary>
    ''' Only the year and month of the shifted date are used, so 31 March 2024 still gives 1
    ''' February 2024 even though AddMonths clamps the day to 29.
    ''' </summary>
    Public Function getNgayDauThang_ThangTruoc(ByVal ngay As Date) As Date
        Return getNgayDauThang(ngay.AddMonths(-1))
    End Function
    Public Function getNgayCuoiThang_ThangTruoc(ByVal ngay As Date) As Date
        Return getNgayCuoiThang(ngay.AddMonths(-1))
    End Function
    ''' <summary>
    ''' January wraps to December of the year before, so January 2024 gives "202312" and March 2024
    ''' gives "202402". This matches the form produced by getRecycleId.
    ''' </summary>
    Public Function getPreRecycleId(ByVal ngay As Date) As String
        If ngay.Month = 1 Then
            Return (ngay.Year - 1).ToString + Format(12, "00")
        Else
            Return ngay.Year.ToString + Format(ngay.Month - 1, "00")
        End If
    End Function
#End Region

#Region "Infragistics"
    ''' <summary>
    ''' The schema comes from band 0 only. Columns whose type is not String, Decimal, Double,
    ''' Int16/Int32/Int64 or DateTime are left out of the table, and their cell values are dropped.
    ''' </summary>
    Public Function getDatatableFromUltraGrid(ByVal ultragrid As Infragistics.Win.UltraWinGrid.UltraGrid) As DataTable
        Dim dt As New DataTable
        For Each column As Infragistics.Win.UltraWinGrid.UltraGridColumn In ultragrid.DisplayLayout.Bands(0).Columns
            Dim col As New DataColumn(column.Key)
            If column.DataType.ToString = "System.String" Then
                col.DataType = System.Type.GetType("System.String")
                dt.Columns.Add(col)
            End If
            If column.DataType.ToString = "System.Decimal" Then
                col.DataType = System.Type.GetType("System.Decimal")
                dt.Columns.Add(col)
            End If
            If column.DataType.ToString = "System.Double" Then
                col.DataType = System.Type.GetType("System.Double")
                dt.Columns.Add(col)
            End If
            ' All three integer widths map to one Int64 column type, which can hold any of their
            ' values.
            If column.DataType.ToString = "System.Int16" Or column.DataType.ToString = "System.Int32" Or column.DataType.ToString = "System.Int64" Then
                col.DataType = System.Type.GetType("System.Int64")
                dt.Columns.Add(col)
            End If
            If column.DataType.ToString = "System.DateTime" Then
                col.DataType = System.Type.GetType("System.DateTime")
                dt.Columns.Add(col)
            End If
        Next
        Dim dr As DataRow
        Dim addrow As Boolean
        For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In ultragrid.Rows
            dr = dt.NewRow
            ' A filtered-out row never sets addrow, so its empty DataRow is discarded.
            If Not row.IsFilteredOut Then
                For Each cell As Infragistics.Win.UltraWinGrid.UltraGridCell In row.Cells
                    ' The cell is placed by its column key; cells of columns not copied are skipped.
                    If dt.Columns.Contains(cell.Column.Key) Then dr(cell.Column.Key) = cell.Value
                    ' A row is added once it has any cell, even when none of its columns were
                    ' copied; in that case its fields stay DBNull.
                    addrow = True
                Next
            End If
            If addrow Then
                dt.Rows.Add(dr)
                ' Resetting the flag makes each row decide for itself whether it is added.
                addrow = False
            End If
        Next
        Return dt
    End Function

    ''' <summary>
    ''' The first row whose value in Column, read as text, equals value gives its index. No match
    ''' and an empty table also return 0, and a Column name missing from a non-empty table makes
    ''' Item throw.
    ''' </summary>
    Function getIndexFromDataTable(ByVal value As String, ByVal Column As String, dt As DataTable) As Integer
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item(Column).ToString = value Then
                Return i
            End If
        Next
        Return 0
    End Function


#End Region

#Region "Load Thoi Gian"
    ''' <summary>
    ''' "TN" selects the current month, "TT" the previous month, "T1" to "T12" that month of the
    ''' current year, and "All" 1 January 2011 to the end of the current month. Codes are
    ''' case-sensitive, and an unknown code leaves both editors unchanged.
    ''' </summary>
    Public Sub setThoiGian(ByVal sMa As String, ByVal udtpTuNgay As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor, ByVal udtpDenNgay As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor)
        If sMa = "TN" Then
            udtpTuNgay.Value = getNgayDauThang(Date.Today)
            udtpDenNgay.Value = getNgayCuoiThang(Date.Today)
        End If
        If sMa = "TT" Then
            ' In January the previous month is December of the year before, through AddMonths.
            udtpTuNgay.Value = getNgayDauThang_ThangTruoc(Date.Today)
            udtpDenNgay.Value = getNgayCuoiThang_ThangTruoc(Date.Today)
        End If
        If sMa = "T1" Then
            udtpTuNgay.Value = getNgayDauThang(New Date(Today.Year, 1, 1))
            udtpDenNgay.Value = getNgayCuoiThang(New Date(Today.Year, 1, 1))
        End If
        If sMa = "T2" Then
            ' In a leap year the range ends on 29 February.
            udtpTuNgay.Value = getNgayDauThang(New Date(Today.Year, 2, 1))
            udtpDenNgay.Value = getNgayCuoiThang(New Date(Today.Year, 2, 1))
        End If
        If sMa = "T3" Then
            udtpTuNgay.Value = getNgayDauThang(New Date(Today.Year, 3, 1))
            udtpDenNgay.Value = getNgayCuoiThang(New Date(Today.Year, 3, 1))
        End If
        If sMa = "T4" Then
            udtpTuNgay.Value = getNgayDauThang(New Date(Today.Year, 4, 1))
            udtpDenNgay.Value = getNgayCuoiThang(New Date(Today.Year, 4, 1))
        End If
        If sMa = "T5" Then
            udtpTuNgay.Value = getNgayDauThang(New Date(Today.Year, 5, 1))
            udtpDenNgay.Value = getNgayCuoiThang(New Date(Today.Year, 5, 1))
        End If
        If sMa = "T6" Then
            udtpTuNgay.Value = getNgayDauThang(New Date(Today.Year, 6, 1))
            udtpDenNgay.Value = getNgayCuoiThang(New Date(Today.Year, 6, 1))
        End If
        If sMa = "T7" Then
            udtpTuNgay.Value = getNgayDauThang(New Date(Today.Year, 7, 1))
            udtpDenNgay.Value = getNgayCuoiThang(New Date(Today.Year, 7, 1))
        End If
        If sMa = "T8" Then
            udtpTuNgay.Value = getNgayDauThang(New Date(Today.Year, 8, 1))
            udtpDenNgay.Value = getNgayCuoiThang(New Date(Today.Year, 8, 1))
        End If
        If sMa = "T9" Then
            udtpTuNgay.Value = getNgayDauThang(New Date(Today.Year, 9, 1))
            udtpDenNgay.Value = getNgayCuoiThang(New Date(Today.Year, 9, 1))
        End If
        If sMa = "T10" Then
            udtpTuNgay.Value = getNgayDauThang(New Date(Today.Year, 10, 1))
            udtpDenNgay.Value = getNgayCuoiThang(New Date(Today.Year, 10, 1))
        End If
        If sMa = "T11" Then
            udtpTuNgay.Value = getNgayDauThang(New Date(Today.Year, 11, 1))
            udtpDenNgay.Value = getNgayCuoiThang(New Date(Today.Year, 11, 1))
        End If
        If sMa = "T12" Then
            udtpTuNgay.Value = getNgayDauThang(New Date(Today.Year, 12, 1))
            udtpDenNgay.Value = getNgayCuoiThang(New Date(Today.Year, 12, 1))
        End If
        If sMa = "All" Then
            udtpTuNgay.Value = getNgayDauThang(New Date(2011, 1, 1))
            udtpDenNgay.Value = getNgayCuoiThang(New Date(Today.Year, Today.Month, 1))
        End If
    End Sub

#End Region

    ' Ham chuyen doi chuoi tieng viet co dau dua thanh chuoi tieng viet khong dau
    Public Function getLoaiBoDauTiengViet(ByVal chuoicodau As String) As String
        Dim UNICODE As String = ""
        ' Row r holds the plain letter at column 0 and its 17 accented forms at columns 1 to 17.
        ' Each source string is padded to 17 characters with the plain letter.
        Dim UNICODE2(13, 17) As String
        UNICODE = "aAeEoOuUiIdDyY"
        Dim CHUOI, CHUOI2, CHUOI3, CHUOI4, CHUOI5 As String
        Dim CHUOI6, CHUOI7, CHUOI8, CHUOI9, CHUOI10 As String
        Dim CHUOI11, CHUOI12, CHUOI13, CHUOI14 As String
        CHUOI = "áàạảãâấầậẩẫăắằặẳẵ"
        CHUOI2 = "ÁÀẠẢÃÂẤẦẬẨẪĂẮẰẶẲẴ"
        CHUOI3 = "éèẹẻẽêếềệểễeeeeee"
        CHUOI4 = "ÉÈẸẺẼÊẾỀỆỂỄEEEEEE"
        CHUOI5 = "óòọỏõôốồộổỗơớờợởỡ"
        CHUOI6 = "ÓÒỌỎÕÔỐỒỘỔỖƠỚỜỢỞỠ"
        CHUOI7 = "úùụủũưứừựửữuuuuuu"
        CHUOI8 = "ÚÙỤỦŨƯỨỪỰỬỮUUUUUU"
        CHUOI9 = "íìịỉĩiiiiiiiiiiii"
        CHUOI10 = "ÍÌỊỈĨIIIIIIIIIIII"
        CHUOI11 = "đdddddddddddddddd"
        CHUOI12 = "ĐDDDDDDDDDDDDDDDD"
        CHUOI13 = "ýỳỵỷỹyyyyyyyyyyyy"
        CHUOI14 = "ÝỲỴỶỸYYYYYYYYYYYY"
        Dim i, j As Byte
        For i = 0 To 13
            ' Character i+1 of UNICODE lines up with the i-th accent string, so row 0 gets "a" and
            ' row 1 gets "A".
            UNICODE2(i, 0) = Mid(UNICODE, i + 1, 1)
        Next
        For j = 1 To 17
            For i = 1 To 17
                UNICODE2(0, i) = Mid(CHUOI, i, 1)
                UNICODE2(1, i) = Mid(CHUOI2, i, 1)
                UNICODE2(2, i) = Mid(CHUOI3, i, 1)
                UNICODE2(3, i) = Mid(CHUOI4, i, 1)
                UNICODE2(4, i) = Mid(CHUOI5, i, 1)
                UNICODE2(5, i) = Mid(CHUOI6, i, 1)
                UNICODE2(6, i) = Mid(CHUOI7, i, 1)
                UNICODE2(7, i) = Mid(CHUOI8, i, 1)
                UNICODE2(8, i) = Mid(CHUOI9, i, 1)
                UNICODE2(9, i) = Mid(CHUOI10, i, 1)
                UNICODE2(10, i) = Mid(CHUOI11, i, 1)
                UNICODE2(11, i) = Mid(CHUOI12, i, 1)
                UNICODE2(12, i) = Mid(CHUOI13, i, 1)
                UNICODE2(13, i) = Mid(CHUOI14, i, 1)
            Next
        Next
        Dim CHUOICODAU1 As String = chuoicodau
        ' Every listed form in row j is replaced by that row's plain letter, so "Đà" becomes "Da".
        ' Padding entries already equal the plain letter and change nothing. Characters not in the
        ' table pass through unchanged, including letters written as a base plus a combining mark.
        ' A Nothing input makes Replace throw.
        For j = 0 To 13
            For i = 1 To 17
                CHUOICODAU1 = CHUOICODAU1.Replace(UNICODE2(j, i), UNICODE2(j, 0))
            Next
        Next
        Return CHUOICODAU1
    End Function


End Module
End Namespace
