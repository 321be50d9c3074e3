Imports Infragistics.Win.UltraWinGrid
Imports Grid.test4DataSetTableAdapters
Namespace Grid.Tests
''' <summary>
''' Each job of Form14/17, Form15, Form19, Form20/21, Form22, Form23, Form24 and Form25, through the form as the start
''' opens it, with the SQL Server stand-in behind it; what reaches the database is read back through an adapter.
''' </summary>
Public Class Forms2Tests
    ''' <summary>
    ''' Returns the first row whose ma cell equals ma, or Nothing when none does. Because ma.Equals
    ''' is called on the string, a cell holding DBNull or Nothing is skipped rather than throwing.
    ''' The tests that pass the result to Assert.NotNull use this as a check that the row is
    ''' present.
    ''' </summary>
    Private Shared Function Shown(ByVal g As UltraGridBase, ByVal ma As String) As UltraGridRow
        Return g.Rows.Cast(Of UltraGridRow).FirstOrDefault(Function(r) ma.Equals(r.Cells("ma").Value))
    End Function
    ''' <summary>
    ''' Clicks the context-menu item with this key, then pumps messages so that prompts, saves and
    ''' focus moves queued by the click have finished before the next assertion. An unknown key
    ''' makes Items(item) Nothing, and the click then throws.
    ''' </summary>
    Private Shared Sub Menu(ByVal g As IUltraGrid, ByVal item As String)
        g.ContextMenuStrip.Items(item).PerformClick()
        Application.DoEvents()
    End Sub
    ''' <summary>Types each value into the active cell and presses Enter after it.</summary>
    Private Shared Sub Enter(ByVal g As IUltraGrid, ByVal ParamArray values As String())
        For Each v As String In values
            ' A cell already in edit mode has its whole text selected first, so the typed value
            ' replaces the old one instead of being inserted into it. For example, a ma cell
            ' showing other's code ends up holding exactly the new ma.
            If g.ActiveCell.IsInEditMode Then
                g.ActiveCell.EditorResolved.SelectionStart = 0
                g.ActiveCell.EditorResolved.SelectionLength = g.ActiveCell.EditorResolved.TextLength
            End If
            TypeText(g, v) : Key(g, Keys.Enter)
        Next
    End Sub

    <Fact>
    Public Sub Form14And17ShowTestRowsAndThePickedMaBringsItsTen()
        ' Two fresh codes: ma is the tbl_thu row whose ten the pick should bring, and other is the
        ' tbl_test row whose ma is typed over.
        Dim ma As String = NewMa(), other As String = NewMa()
        AddThu(ma, "tên " & ma) : AddThu(other, "khác")
        AddTests(other, "x")
        For Each name As String In {"Form14", "Form17"}
            ' Both names are cast to Form14, so the test needs MoForm("Form17") to return a Form14
            ' as well.
            Using f As Form14 = CType(MoForm(name), Form14)
                Dim g As IUltraGrid = f.Tbl_testIUltraGrid
                Dim row As UltraGridRow = Shown(g, other)
                g.ActiveCell = row.Cells("ma")
                ' The row keeps its identity, and the assertions then expect its ten to be looked
                ' up from the tbl_thu row with the new ma ("tên " & ma).
                Enter(g, ma)
                Assert.Equal(ma, row.Cells("ma").Value)
                Assert.Equal("tên " & ma, row.Cells("ten").Value)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Form15CopiesTheNewTestRowIntoTheLogWhichSaves()
        Dim ma As String = NewMa()
        AddThu(ma, "t")
        ' Prompts are answered Yes. The final assertion on answer.Texts shows that the whole job
        ' raised only the save prompt.
        Using answer As New MessageBoxAnswer(DialogResult.Yes), f As Form15 = CType(MoForm("Form15"), Form15)
            ' setThemUltraGrid keeps the editor where the designer put it (693, 29 before the form's font scaling).
            Assert.True(f.Tbl_test_logIUltraComBoEditor.Left >= 693 AndAlso f.Tbl_test_logIUltraComBoEditor.TabIndex = 11)
            ' The tbl_test grid's designer hides ten and ngay; Nhập nhanh's shipped layout (xml\tbl_test.xml) shows them.
            Menu(f.Tbl_testIUltraGrid, "NhapNhanh")
            Assert.False(f.Tbl_testIUltraGrid.DisplayLayout.Bands(0).Columns("ten").Hidden OrElse f.Tbl_testIUltraGrid.DisplayLayout.Bands(0).Columns("ngay").Hidden)
            Menu(f.Tbl_testIUltraGrid, "TaoMoi")
            ' Four values fill ma, ten, ngay and ghichu in column order. Because the day and month
            ' in 12/12/2012 are equal, the date reads back the same under either order.
            Enter(f.Tbl_testIUltraGrid, ma, "log " & ma, "12/12/2012", "gc")
            ' Focusing the button first moves focus off the grid before its click handler runs.
            f.UltraButton3.Focus() : f.UltraButton3.PerformClick()
            Menu(f.Tbl_test_logIUltraGrid1, "Luu")
            ' Single throws unless exactly one tbl_test_log row has ma, so the copy was written
            ' once.
            Dim saved As DataRow = Db("tbl_test_log", ma).Single()
            Assert.Equal({"log " & ma, "gc"}, {saved("ten"), saved("ghichu")})
            Assert.Equal(New Date(2012, 12, 12), saved("ngay"))
            Assert.Equal({"Bạn có muốn 'Lưu' không ?"}, answer.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Form19DeletesAndSavesThuRowsThroughItsMenuWithGhichuFromTest()
        Dim ma As String = NewMa(), old As String = NewMa()
        AddTests(ma, "t") : AddThu(old, "cũ")
        Using answer As New MessageBoxAnswer(DialogResult.Yes), f As Form19 = CType(MoForm("Form19"), Form19)
            Dim g As IUltraGrid = f.Tbl_thuIUltraGrid
            g.ActiveRow = Shown(g, old)
            ' Xoa's delete is checked in the database straight away, with no Luu between them.
            Menu(g, "Xoa")
            Assert.Empty(Db("tbl_thu", old))
            Menu(g, "TaoMoi")
            ' The third value, typed into ghichu, is ma, the code of the tbl_test row added above.
            Enter(g, ma, "mới", ma)
            Menu(g, "Luu")
            Dim saved As DataRow = Db("tbl_thu", ma).Single()
            Assert.Equal({"mới", ma}, {saved("ten"), saved("ghichu")})
            ' Three messages appear in this order: first one whose text is "2", then the delete
            ' prompt, then the save prompt.
            Assert.Equal({"2", "Bạn có muốn xóa dòng này không ?", "Bạn có muốn 'Lưu' không ?"}, answer.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Form20HandsItsThuGridToForm21WhichTakesItsLayout()
        Dim ma As String = NewMa()
        AddThu(ma, "t")
        ' Makes sure the folder of C:\test1.xml exists. The Finally block deletes the file, so no
        ' layout file is left behind for a later run.
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.GetFullPath("C:\test1.xml")))
        Try
            Using f As Form20 = CType(MoForm("Form20"), Form20)
                Assert.NotNull(Shown(f.IUltraGrid1, ma))
                ' Hiding ghichu on Form20's grid before Button1 lets the test check that Form21's
                ' grid takes on this layout.
                f.IUltraGrid1.DisplayLayout.Bands(0).Columns("ghichu").Hidden = True
                f.Button1.PerformClick()
                ' Single also asserts that exactly one Form21 was open after Button1.
                Using f21 As Form21 = Application.OpenForms.OfType(Of Form21).Single()
                    Dim cols = f21.IUltraGrid1.DisplayLayout.Bands(0).Columns
                    Assert.NotNull(Shown(f21.IUltraGrid1, ma))
                    ' Assert.Same shows that Form21's first column uses Form20's own drop-down
                    ' object, not a copy of it.
                    Assert.Same(f.IUltraDropDown1, cols(0).ValueList)
                    f21.Button1.PerformClick() : f21.Button2.PerformClick()
                    Assert.True(cols("ghichu").Hidden)
                End Using
            End Using
        Finally
            IO.File.Delete("C:\test1.xml")
        End Try
    End Sub

    <Fact>
    Public Sub Form22DeletesAndSavesThuRowsThroughItsMenu()
        Dim ma As String = NewMa(), old As String = NewMa()
        AddThu(ma, "gốc") : AddThu(old, "cũ")
        Using answer As New MessageBoxAnswer(DialogResult.Yes), f As Form22 = CType(MoForm("Form22"), Form22)
            Dim g As IUltraGrid = f.Tbl_thuIUltraGrid
            g.ActiveRow = Shown(g, old)
            Menu(g, "Xoa")
            Assert.Empty(Db("tbl_thu", old))
            Menu(g, "TaoMoi")
            Enter(g, ma, "bản sao", "gc")
            Menu(g, "Luu")
            ' Db returns both rows with ma, the original "gốc" and the new one, so the menu's save
            ' adds a second tbl_thu row with the same ma.
            Assert.Equal({"bản sao", "gốc"}, Db("tbl_thu", ma).Select(Function(r) CStr(r("ten"))).OrderBy(Function(t) t))
            Assert.Equal({"Bạn có muốn xóa dòng này không ?", "Bạn có muốn 'Lưu' không ?"}, answer.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Form23BuiltByACallerDeletesAndSavesThroughItsMenu()
        Dim ma As String = NewMa(), old As String = NewMa()
        AddThu(ma, "gốc") : AddThu(old, "cũ")
        Dim ds As New test4DataSet
        Dim udd As New IUltraDropDown With {.ValueMember = "ma", .DisplayMember = "ma"}
        ' Built directly from a caller's table, adapter, binding source, DataSet and drop-down,
        ' not through MoForm. Show and DoEvents let the form load before its grid is read.
        Using answer As New MessageBoxAnswer(DialogResult.Yes), f As New Form23(ds.tbl_thu, New tbl_thuTableAdapter, New BindingSource(ds, "tbl_thu"), ds, udd)
            f.Show() : Application.DoEvents()
            Dim g As IUltraGrid = f.IUltraGrid1
            Assert.Equal({"mã", "tên"}, {g.DisplayLayout.Bands(0).Columns(0).Header.Caption, g.DisplayLayout.Bands(0).Columns(1).Header.Caption})
            g.ActiveRow = Shown(g, old)
            Menu(g, "Xoa")
            Assert.Empty(Db("tbl_thu", old))
            Menu(g, "TaoMoi")
            Enter(g, ma, "mới", "gc")
            Menu(g, "Luu")
            Assert.Equal({"gốc", "mới"}, Db("tbl_thu", ma).Select(Function(r) CStr(r("ten"))).OrderBy(Function(t) t))
            Assert.Equal({"Bạn có muốn xóa dòng này không ?", "Bạn có muốn 'Lưu' không ?"}, answer.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Form24ShowsThuRowsWhoseMaListIsTestsMa()
        Dim ma As String = NewMa(), thu As String = NewMa()
        AddTests(ma, "t") : AddThu(thu, "th")
        ' Prompts are answered OK, and the empty answer.Texts at the end shows that picking a code
        ' raised no message at all.
        Using answer As New MessageBoxAnswer(DialogResult.OK), f As Form24 = CType(MoForm("Form24"), Form24)
            Dim g As IUltraGrid = f.Tbl_thuIUltraGrid
            Dim row As UltraGridRow = Shown(g, thu)
            g.ActiveCell = row.Cells("ma")
            ' The tbl_thu grid's drop-down lists tbl_test's ma, the code that was just added.
            Assert.NotNull(Shown(f.Tbl_thuIUltraDropDown, ma))
            Enter(g, ma)
            ' Enter moved the active cell on to ten, so the picked code was accepted.
            Assert.Equal("ten", g.ActiveCell.Column.Key)
            Assert.Equal(ma, row.Cells("ma").Value)
            Assert.Empty(answer.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Form25NewTestRowGoesOnToANewThuRowAfterGhichu()
        Dim ma As String = NewMa()
        AddThu(ma, "t")
        Using answer As New MessageBoxAnswer(DialogResult.OK), f As Form25 = CType(MoForm("Form25"), Form25)
            Dim g As IUltraGrid = f.Tbl_testIUltraGrid, g2 As IUltraGrid = f.DmkhachhangIUltraGrid
            Assert.NotNull(Shown(g2, ma))
            ' Button1 starts a new tbl_test row. The fourth Enter, on ghichu, together with the
            ' DoEvents after it, carries focus into a new last row of the dmkhachhang grid in edit
            ' mode.
            f.Button1.PerformClick()
            Enter(g, ma, "mới", "12/12/2012", "gc")
            Application.DoEvents()
            Assert.Equal(ma, g.Rows(g.Rows.Count - 1).Cells("ma").Value)
            Assert.Same(g2.Rows(g2.Rows.Count - 1), g2.ActiveRow)
            Assert.True(g2.ActiveCell.IsInEditMode)
            Assert.Empty(answer.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Form25SaveWritesTheEditsOfBothGrids()
        Dim ma As String = NewMa()
        AddThu(ma, "t") : AddTests(ma, "x")
        Using answer As New MessageBoxAnswer(DialogResult.Yes), f As Form25 = CType(MoForm("Form25"), Form25)
            For Each g As IUltraGrid In {f.Tbl_testIUltraGrid, f.DmkhachhangIUltraGrid}
                ' Edits ten in the ma row of each grid in turn. Shown throws on a Nothing result
                ' here if either grid lacks the row.
                g.ActiveCell = Shown(g, ma).Cells("ten")
                Enter(g, "sửa")
            Next
            f.DmkhachhangBindingNavigatorSaveItem.PerformClick()
        End Using
        ' Read after the form is closed, so the single save click is shown to have written the
        ' edits of both grids.
        Assert.Equal({"sửa", "sửa"}, {Db("tbl_test", ma).Single()("ten"), Db("tbl_thu", ma).Single()("ten")})
    End Sub
End Class
End Namespace
