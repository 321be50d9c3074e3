Imports System.Reflection
Imports System.Drawing
Imports Infragistics.Win.UltraWinGrid
' The tests show forms and answer message boxes through Application.OpenForms: test classes must not run at the same time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
Namespace Grid.Tests
''' <summary>
''' IUltraGrid's jobs on the forms that join it (Form3, Form5), with the SQL Server stand-in behind the adapters. Keys go
''' to the focused control as a keyboard's do; message boxes are answered by MessageBoxAnswer.
''' </summary>
Public Class IUltraGridTests
    ''' <summary>Keys as the keyboard sends them: to the focused control (or the form's active one, which a window manager
    ''' refocuses after a message box), through the form's key preview.</summary>
    Private Shared Sub Send(ByVal f As Form, ByVal msg As Integer, ByVal w As Integer)
        Send(If(Application.OpenForms.Cast(Of Form).SelectMany(AddressOf All).FirstOrDefault(Function(x) x.Focused), f.ActiveControl), msg, w)
    End Sub
    Private Shared Sub Send(ByVal c As Control, ByVal msg As Integer, ByVal w As Integer, Optional ByVal x As Integer = 0, Optional ByVal y As Integer = 0)
        Dim m As Message = Message.Create(c.Handle, msg, New IntPtr(w), New IntPtr(y << 16 Or x))
        If Not c.PreProcessMessage(m) Then GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {m})
        Application.DoEvents()
    End Sub
    ''' <summary>The left button pressed at (x, y) of c, moved to (toX, y) and let go there, as the mouse sends it.</summary>
    Private Shared Sub Drag(ByVal c As Control, ByVal x As Integer, ByVal y As Integer, ByVal toX As Integer)
        Send(c, &H201, 1, x, y)
        Send(c, &H200, 1, toX, y)
        Send(c, &H202, 0, toX, y)
    End Sub
    Private Shared Sub Key(ByVal f As Form, ByVal k As Keys)
        Send(f, &H100, k)
    End Sub
    Private Shared Sub Type(ByVal f As Form, ByVal text As String)
        For Each ch As Char In text
            If ch < "~"c AndAlso Char.IsLetterOrDigit(ch) Then Key(f, CType(AscW(Char.ToUpperInvariant(ch)), Keys))
            Send(f, &H102, AscW(ch))
        Next
    End Sub
    Private Shared Iterator Function All(ByVal c As Control) As IEnumerable(Of Control)
        For Each x As Control In c.Controls
            Yield x
            For Each y As Control In All(x)
                Yield y
            Next
        Next
    End Function
    Private Shared Function Show(ByVal f As Form) As IUltraGrid
        f.Show()
        Application.DoEvents()
        Dim g As IUltraGrid = Find(Of IUltraGrid)(f, "Tbl_testIUltraGrid")
        g.Focus()
        Return g
    End Function
    Private Shared Function ViewOf(ByVal g As IUltraGrid) As DataGridView
        Return g.Controls.OfType(Of DataGridView).Single()
    End Function
    Private Shared Function RowOf(ByVal g As IUltraGrid, ByVal ma As String, ByVal ten As String) As UltraGridRow
        Return g.Rows.Cast(Of UltraGridRow).Single(Function(r) ma.Equals(r.Cells("ma").Value) AndAlso ten.Equals(r.Cells("ten").Value))
    End Function
    Private Shared Function TenOf(ByVal ma As String) As String()
        Return Db("tbl_test", ma).Select(Function(r) CStr(r("ten"))).OrderBy(Function(t) t).ToArray()
    End Function

    ''' <summary>Form3 from the start: a new row typed with the keyboard is saved, found with the filter row and deleted, each in the database.</summary>
    <Fact>
    Public Sub Form3TakesATypedRowSavesFiltersAndDeletesIt()
        Dim ma As String = NewThu()
        Using f As New Form3, answer As New MessageBoxAnswer(DialogResult.Yes)
            Dim g As IUltraGrid = Show(f)
            Assert.True(g.getTaoMoi())
            Assert.Equal("ma", g.ActiveCell.Column.Key)
            Type(f, ma) : Key(f, Keys.Enter)
            Type(f, "dòng " & ma) : Key(f, Keys.Enter)
            Type(f, "12/12/2012") : Key(f, Keys.Enter)
            Type(f, "gc") : Key(f, Keys.Enter)
            Assert.True(g.getLuu())
            Dim saved As DataRow = Db("tbl_test", ma).FirstOrDefault()
            Assert.Equal({"dòng " & ma, "gc"}, {saved("ten"), saved("ghichu")})
            Assert.Equal(New Date(2012, 12, 12), saved("ngay"))

            Find(Of TextBox)(f, "Filter_ten").Text = "dòng " & ma
            Dim shown As UltraGridRow = g.Rows.Cast(Of UltraGridRow).Single(Function(r) Not r.IsFilteredOut)
            Assert.Equal(ma, shown.Cells("ma").Value)
            Assert.Equal("", CType(shown.ListObject, DataRowView).Row.RowError)

            g.getSua()
            g.ActiveRow = shown
            Assert.True(g.getXoa())
            Assert.Null(Db("tbl_test", ma).FirstOrDefault())
            Assert.Contains("Bạn có muốn xóa dòng này không ?", answer.Texts)
        End Using
    End Sub

    ''' <summary>Form5: setMacDinh's default, a drop-down pick copying the Hashtable's columns, setCapNhatDuLieuTucThoi's save on leaving a cell, and the jump to the next grid at ghichu.</summary>
    <Fact>
    Public Sub Form5NewRowTakesDefaultsPickFillsColumnsSavesAtOnceAndJumpsToNextGrid()
        Dim ma As String = NewThu()
        Using f As New Form5, answer As New MessageBoxAnswer(DialogResult.Yes)
            Dim g As IUltraGrid = Show(f)
            Dim g1 As IUltraGrid = Find(Of IUltraGrid)(f, "IUltraGrid1")
            g.getTaoMoi()
            Assert.Equal(New Date(2012, 12, 12), g.ActiveRow.Cells("ngay").Value)
            Type(f, ma) : Key(f, Keys.Down) : Key(f, Keys.Enter)
            Assert.Equal("ten", g.ActiveCell.Column.Key)
            Assert.Equal("tên " & ma, Db("tbl_test", ma).FirstOrDefault()("ten"))
            Key(f, Keys.Enter) : Key(f, Keys.Enter)
            Type(f, "gc") : Key(f, Keys.Enter)
            Application.DoEvents()
            Assert.Equal("gc", Db("tbl_test", ma).FirstOrDefault()("ghichu"))
            Assert.Same(g1.Rows(g1.Rows.Count - 1), g1.ActiveRow)
            Assert.True(g1.ActiveCell.IsInEditMode)
            Assert.Empty(answer.Texts)
        End Using
    End Sub

    ''' <summary>getLuu's "nothing to save" branch, and getRefresh reading rows written meanwhile.</summary>
    <Fact>
    Public Sub SaveWithoutChangesSaysSoAndRefreshReadsNewRows()
        Using f As New Form3, answer As New MessageBoxAnswer(DialogResult.Yes)
            Dim g As IUltraGrid = Show(f)
            Assert.False(g.getLuu())
            Assert.Equal({"Chưa có thông tin để 'Lưu'!!!"}, answer.Texts)
            Dim ma As String = NewThu()
            AddTests(ma, "r")
            Assert.True(g.getRefresh())
            Assert.Contains(g.Rows.Cast(Of UltraGridRow), Function(r) ma.Equals(r.Cells("ma").Value))
        End Using
    End Sub

    ''' <summary>getXoa on rows the user selected deletes exactly those, after the customized several-rows prompt.</summary>
    <Fact>
    Public Sub DeletesTheSelectedRows()
        Dim ma As String = NewThu()
        AddTests(ma, "a", "b", "c")
        Using f As New Form3, answer As New MessageBoxAnswer(DialogResult.Yes)
            Dim g As IUltraGrid = Show(f)
            Dim view As DataGridView = ViewOf(g)
            For Each r As DataGridViewRow In view.Rows
                Dim row As UltraGridRow = CType(r.Tag, UltraGridRow)
                r.Selected = row.Index >= 0 AndAlso ma.Equals(row.Cells("ma").Value) AndAlso row.Cells("ten").Text <> "c"
            Next
            Assert.Equal(2, g.Selected.Rows.Count)
            Assert.True(g.getXoa())
            Assert.Equal({"Bạn có muốn xóa những dòng này không ?"}, answer.Texts)
            Assert.Equal("c", Db("tbl_test", ma).FirstOrDefault()("ten"))
            Assert.Equal(1, g.Rows.Cast(Of UltraGridRow).Count(Function(r) ma.Equals(r.Cells("ma").Value)))
        End Using
    End Sub

    ''' <summary>The cell checks: InitializeRow marks an empty setCotBatLoi column, and leaving a cell is refused for a code not in the drop-down, a duplicate setThemCotUnique value and an empty setCotBatLoi column.</summary>
    <Fact>
    Public Sub RefusesEmptyDuplicateAndUnlistedValues()
        Dim ma As String = NewThu()
        AddTests(ma, "trùng " & ma)
        Using f As New Form3, answer As New MessageBoxAnswer(DialogResult.Yes)
            Dim g As IUltraGrid = Show(f)
            Dim old As DataRowView = g.Rows.Cast(Of UltraGridRow).Single(Function(r) ma.Equals(r.Cells("ma").Value)).ListObject
            Assert.Equal("Ô dữ liệu bị lỗi", old.Row.GetColumnError("ghichu"))
            Assert.Equal("Dòng dữ liệu bị lỗi", old.Row.RowError)
            g.setThemCotUnique("ten")
            g.getTaoMoi()
            Type(f, "zzz" & ma) : Key(f, Keys.Enter)
            Assert.Equal("ma", g.ActiveCell.Column.Key)
            Assert.True(g.ActiveCell.IsInEditMode)
            g.ActiveCell.EditorResolved.SelectionStart = 0
            g.ActiveCell.EditorResolved.SelectionLength = g.ActiveCell.EditorResolved.TextLength
            Type(f, ma) : Key(f, Keys.Enter)
            Type(f, "trùng " & ma) : Key(f, Keys.Enter)
            Assert.Equal("ten", g.ActiveCell.Column.Key)
            Type(f, "khác " & ma) : Key(f, Keys.Enter)
            Type(f, "12/12/2012") : Key(f, Keys.Enter)
            Key(f, Keys.Enter)
            Assert.Equal("ghichu", g.ActiveCell.Column.Key)
            Assert.Equal({"'ma' không đúng , bạn phải chọn giá trị khác !!!", "'ten' đã tồn tại , bạn phải chọn giá trị khác !!!", "'ghichu' không thể rỗng !!!"}, answer.Texts)
        End Using
    End Sub

    ''' <summary>Typing in the filter row filters as the user types (others stay in Rows, IsFilteredOut), and getDatatableTuIUltraGrid copies only the shown rows.</summary>
    <Fact>
    Public Sub FilterRowHidesOtherRowsAndDatatableTakesOnlyShownOnes()
        Dim ma As String = NewThu()
        AddTests(ma, "lọc " & ma & " 1", "lọc " & ma & " 2", "khác " & ma)
        Using f As New Form3
            Dim g As IUltraGrid = Show(f)
            Find(Of TextBox)(f, "Filter_ten").Text = "LỌC " & ma
            Assert.Equal(2, g.Rows.Cast(Of UltraGridRow).Count(Function(r) Not r.IsFilteredOut))
            Assert.True(g.Rows.Cast(Of UltraGridRow).Single(Function(r) ("khác " & ma).Equals(r.Cells("ten").Value)).IsFilteredOut)
            Dim dt As DataTable = g.getDatatableTuIUltraGrid()
            Assert.Equal({"lọc " & ma & " 1", "lọc " & ma & " 2"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("ten")).OrderBy(Function(t) t))
            ' A Boolean column, an integer and an empty date are copied too, each under its own name.
            Dim tb As New DataTable
            tb.Columns.Add("xong", GetType(Boolean)) : tb.Columns.Add("so", GetType(Integer)) : tb.Columns.Add("ngay", GetType(Date)) : tb.Columns.Add("ten")
            tb.Rows.Add(True, 5, DBNull.Value, "t")
            Using g2 As New IUltraGrid With {.DataSource = tb}
                f.Controls.Add(g2)
                Dim copy As DataRow = g2.getDatatableTuIUltraGrid().Rows(0)
                Assert.Equal({5, DBNull.Value, "t"}, {copy("so"), copy("ngay"), copy("ten")})
            End Using
            Find(Of TextBox)(f, "Filter_ten").Text = ""
            Assert.DoesNotContain(g.Rows.Cast(Of UltraGridRow), Function(r) r.IsFilteredOut)
        End Using
    End Sub

    ''' <summary>setReadonly(True) blocks typing, adding and deleting; setReadonly(False) lets typing through again.</summary>
    <Fact>
    Public Sub ReadonlyGridTakesNoEditsAddsOrDeletes()
        Dim ma As String = NewThu()
        AddTests(ma, "khóa")
        Using f As New Form3, answer As New MessageBoxAnswer(DialogResult.Yes)
            Dim g As IUltraGrid = Show(f)
            Dim row As UltraGridRow = g.Rows.Cast(Of UltraGridRow).First(Function(r) ma.Equals(r.Cells("ma").Value))
            Dim count As Integer = g.Rows.Count
            g.setReadonly(True)
            g.ActiveCell = row.Cells("ten")
            Type(f, "x") : Key(f, Keys.Enter)
            Assert.Equal("khóa", row.Cells("ten").Value)
            Assert.Throws(Of InvalidOperationException)(Sub() g.DisplayLayout.Bands(0).AddNew())
            Assert.False(row.Delete())
            Assert.Equal(count, g.Rows.Count)
            Assert.Empty(answer.Texts)
            g.setReadonly(False)
            g.ActiveCell = row.Cells("ten")
            Type(f, "mở") : Key(f, Keys.Enter)
            Assert.Equal("mở", row.Cells("ten").Value)
        End Using
    End Sub

    ''' <summary>Form6: a row added with the navigator becomes the active row, and keys then typed into the grid (Shift first) fill it.</summary>
    <Fact>
    Public Sub NavigatorNewRowTakesTheTypedKeys()
        Dim ma As String = "n" & NewThu()
        Using f As New Form6
            f.Show()
            Application.DoEvents()
            Dim g As IUltraGrid = f.Tbl_thuIUltraGrid
            g.Focus()
            f.BindingNavigatorAddNewItem.PerformClick()
            Key(f, Keys.ShiftKey) : Type(f, ma) : Key(f, Keys.Tab)
            Assert.Same(g.Rows(g.Rows.Count - 1), g.ActiveRow)
            Assert.Equal({ma, "ten"}, {g.ActiveRow.Cells("ma").Value, g.ActiveCell.Column.Key})
        End Using
    End Sub

    ''' <summary>Form11: after Làm tươi and after a delete, the row the grid shows as current is its active row, the one menu Xóa deletes.</summary>
    <Fact>
    Public Sub ShownRowIsTheActiveRowAfterRefreshAndDelete()
        Dim ma As String = NewThu()
        AddTests(ma, "a", "b", "c")
        Using f As Form11 = CType(MoForm("Form11"), Form11), answer As New MessageBoxAnswer(DialogResult.Yes)
            Dim g As IUltraGrid = f.Tbl_testIUltraGrid
            f.Tbl_testBindingSource.Position = RowOf(g, ma, "b").Index
            g.ContextMenuStrip.Items("LamTuoi").PerformClick() : Application.DoEvents()
            Assert.Same(g.ActiveRow, ViewOf(g).CurrentRow.Tag)
            g.ContextMenuStrip.Items("Xoa").PerformClick() : Application.DoEvents()
            Assert.Equal({"a", "c"}, TenOf(ma))
            Assert.Same(g.ActiveRow, ViewOf(g).CurrentRow.Tag)
        End Using
    End Sub

    ''' <summary>Form3: Ctrl+D while a cell is edited deletes its row, though the key's character reaches the grid while the prompt is up, and the grid goes on taking keys.</summary>
    <Fact>
    Public Sub CtrlDWhileEditingDeletesTheRowAndTheGridGoesOn()
        Dim ma As String = NewThu()
        AddTests(ma, "a", "b")
        Using f As New Form3, answer As New MessageBoxAnswer(DialogResult.Yes)
            Dim g As IUltraGrid = Show(f)
            g.ActiveCell = RowOf(g, ma, "a").Cells("ten")
            Type(f, "x")
            Dim editor As TextBox = g.Controls.OfType(Of TextBox).Single()
            f.BeginInvoke(New MethodInvoker(Sub() Send(editor, &H102, 4)))
            Key(f, Keys.Control Or Keys.D)
            Assert.Equal({"b"}, TenOf(ma))
            Assert.Null(Record.Exception(Sub() Key(f, Keys.Down)))
        End Using
    End Sub

    ''' <summary>Form3: a click on a row selector makes its row the active row, the one Xóa deletes.</summary>
    <Fact>
    Public Sub ClickedRowSelectorsRowIsTheOneDeleted()
        Dim ma As String = NewThu()
        AddTests(ma, "a", "b", "c")
        Using f As New Form3, answer As New MessageBoxAnswer(DialogResult.Yes)
            Dim g As IUltraGrid = Show(f)
            Dim view As DataGridView = ViewOf(g)
            Dim row As DataGridViewRow = view.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Tag Is RowOf(g, ma, "c"))
            view.FirstDisplayedScrollingRowIndex = row.Index
            Dim box As Rectangle = view.GetRowDisplayRectangle(row.Index, True)
            Drag(view, 5, box.Top + box.Height \ 2, 5)
            f.UltraButton3.PerformClick()
            Assert.Equal({"a", "b"}, TenOf(ma))
        End Using
    End Sub

    ''' <summary>Form7: the keys typed into its combo after the first click on it stay in the combo and narrow its list.</summary>
    <Fact>
    Public Sub Form7ComboTakesTheKeysTypedAfterItsFirstClick()
        Dim ma As String = NewThu()
        Using f As Form7 = CType(MoForm("Form7"), Form7)
            Dim cbo As IUltraCombo = f.Tbl_thuIUltraCombo
            Drag(cbo.Textbox, 5, 5, 5)
            Type(f, ma)
            Assert.Equal(ma, cbo.Text)
            Assert.Equal({ma}, cbo.Rows.Cast(Of UltraGridRow).Select(Function(r) r.Cells("ma").Text).ToArray())
        End Using
    End Sub

    ''' <summary>Form3: a column width dragged on screen is the column's Width, which the layout saves (F12) and Làm tươi keeps.</summary>
    <Fact>
    Public Sub DraggedColumnWidthIsSavedAndKept()
        Using f As New Form3
            Dim g As IUltraGrid = Show(f)
            Dim view As DataGridView = ViewOf(g)
            Dim col As DataGridViewColumn = view.Columns("ten")
            Dim width As Integer = col.Width + 40
            Dim edge As Integer = view.GetColumnDisplayRectangle(col.Index, False).Right - 1
            Drag(view, edge, view.ColumnHeadersHeight \ 2, edge + 40)
            Assert.Equal(width, g.DisplayLayout.Bands(0).Columns("ten").Width)
            g.getRefresh() : Application.DoEvents()
            Assert.Equal(width, ViewOf(g).Columns("ten").Width)
            Using ms As New IO.MemoryStream
                g.DisplayLayout.Save(ms, PropertyCategories.All)
                Assert.Contains("Width=""" & width & """", System.Text.Encoding.UTF8.GetString(ms.ToArray()))
            End Using
        End Using
    End Sub
End Class
End Namespace
