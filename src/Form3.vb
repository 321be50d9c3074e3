Imports Infragistics.Win.UltraWinGrid

Namespace Grid
''' <summary>
''' Screen for tbl_test. Add, save and delete all go through Tbl_testIUltraGrid, so the buttons and
''' the Ctrl shortcuts share one code path.
''' </summary>
Public Class Form3
    ''' <summary>
    ''' KeyPreview is True, so this runs before the focused grid gets the key, and the shortcuts
    ''' work while the grid has focus.
    ''' </summary>
    Private Sub Form3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '---------------------------------------------
        '----------- SỬ LÝ CÁC TỔ HỢP PHÍM TẮT ------- 
        '---------------------------------------------
        'ctrl+n : Thêm mới
        If e.KeyCode = (e.Control And Keys.N) Then
            ' With Ctrl held, e.Control becomes -1 and -1 And Keys.N gives Keys.N. Without Ctrl it
            ' gives 0, which a pressed N never matches. The same holds for S, D and Q below.
            Tbl_testIUltraGrid.getTaoMoi()
        End If

        'ctrl+s : lưu
        If e.KeyCode = (e.Control And Keys.S) Then
            Tbl_testIUltraGrid.getLuu()
        End If

        'ctrl+d : xóa 
        If e.KeyCode = (e.Control And Keys.D) Then
            Tbl_testIUltraGrid.getXoa()
        End If

        'Ctrl+q : Đóng form lại
        If e.KeyCode = (e.Control And Keys.Q) Then
            Me.Dispose() ' giải phóng bộ nhớ
            Me.Close() 'đóng giao diện.
        End If
    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '---------- cấu hình các giao diện trên form---------------
        Me.Tbl_thuTableAdapter.Fill(Me.Test4DataSet.tbl_thu)
        ' ClearBeforeFill is True on both adapters, so each Fill replaces the table's rows instead
        ' of appending to them.
        Me.Tbl_testTableAdapter.Fill(Me.Test4DataSet.tbl_test)

        '-------------------------------------
        '---------- Cấu hình lưới ----------
        '-------------------------------------

        '---------- cw.set Cấu hình ultra grid ----------
        ' thuộc tính addNew có giá trị false : chho phép thêm dòng và chèn dòng 
        ' thuộc tính delete có giá trị false : cho phép xóa dòng 
        ' thuộc tính edit có giá trị false   : cho phép edit dữ liệu trên dòng 
        Tbl_testIUltraGrid.setChoPhepThemDong()

        '---------- cấu hình đối tượng xử lý dữ liệu trên lưới -------- 
        ' bắt sự kiện chuyển dòng trên lưới 
        ' sau đó tiến hành lưu các giá trị xử lý trên lưới xuống database 
        ' đồng thời đổ dữ liệu lên lưới khi chuyển dòng 
        Tbl_testIUltraGrid.setDoiTuongXuLyDuLieu(Test4DataSet.tbl_test, Tbl_testBindingSource, Tbl_testTableAdapter, Test4DataSet)

        '---------- cấu hình tìm kiếm cơ bản trên ultra grid ---------
        ' đổ control tìm kiếm vào lưới tại dòng đầu tiên
        Tbl_testIUltraGrid.setTimKiemTrenCotUltraGrid()
        '---------------------------------------------------------------

        ' ------------- cấu hình drop down ----------------
        ' thay dữ liệu của column tbl_test.ma là dữ liệu của tbl_thu.ma
        ' khi thay dữ liệu ở tbl_thu.ten thì giá trị của tbl_test thay đổi  
        Tbl_testIUltraGrid.setThemIUltraDropDown(Tbl_thuIUltraDropDown, Test4DataSet.tbl_thu)

        '-- cấu hình dropdown
        Tbl_thuIUltraDropDown.setGiaoDien()

        '---------------------------------------------------------
        '-- bắt lỗi người dùng nhập vào trên lưới -----
        '-- cụ thể hàm setCotBatLoi cấu hình cột ghichu của bảng tbl_test
        Tbl_testIUltraGrid.setCotBatLoi("ghichu")

        '------------------------------------------------------------
        '-- cấu hình ultrawingrid tự động layout
        Tbl_testIUltraGrid.setGiaoDienTuDong()

    End Sub

    Private Sub Tbl_testIUltraGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tbl_testIUltraGrid.KeyDown

    End Sub

    ''' <summary>
    ''' Same action as Ctrl+S.
    ''' </summary>
    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        Tbl_testIUltraGrid.getLuu()
    End Sub

    ''' <summary>
    ''' Same action as Ctrl+N.
    ''' </summary>
    Private Sub UltraButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton2.Click
        Tbl_testIUltraGrid.getTaoMoi()
    End Sub

    ''' <summary>
    ''' Same action as Ctrl+D.
    ''' </summary>
    Private Sub UltraButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton3.Click
        Tbl_testIUltraGrid.getXoa()
    End Sub

    ''' <summary>
    ''' Same action as Ctrl+Q.
    ''' </summary>
    Private Sub UltraButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton4.Click
        Me.Dispose(True)
        Me.Close()
    End Sub

End Class
End Namespace
