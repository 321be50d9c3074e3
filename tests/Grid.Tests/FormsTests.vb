Imports Infragistics.Win.UltraWinGrid
Imports Grid.test4DataSetTableAdapters
Namespace Grid.Tests
''' <summary>
''' Each form's job (issue 7), opened as the start opens it, with the SQL Server stand-in behind it: rows entered through
''' one opening of the form reach the database and show in the next, where they are deleted.
''' </summary>
Public Class FormsTests
    ''' <summary>
    ''' Single throws on zero or several matches, so each lookup also asserts that the value is
    ''' unique in col. The column defaults to ma, and the Form3 test looks rows up by ten because
    ''' both of its rows share one ma.
    ''' </summary>
    Private Shared Function RowOf(ByVal g As UltraGrid, ByVal value As String, Optional ByVal col As String = "ma") As UltraGridRow
        Return g.Rows.Cast(Of UltraGridRow).Single(Function(r) value.Equals(r.Cells(col).Value))
    End Function
    ''' <summary>Types each value into the active cell and presses Enter, as a person fills a row.</summary>
    Private Shared Sub TypeRow(ByVal g As UltraGrid, ByVal ParamArray values As String())
        For Each v As String In values
            TypeText(g, v) : Key(g, Keys.Enter)
        Next
    End Sub
    ''' <summary>The navigator's job (Form4, Form6, Form11): Add new, type, Save Data; then Delete, Save Data.</summary>
    Private Shared Sub NavigatorJob(ByVal ten As String, ByVal luoi As String, ByVal luu As String, ByVal bang As String, ByVal ParamArray values As String())
        ' One code serves both rounds: the first opening adds the row, and the second, a fresh
        ' opening reading the database again, finds and deletes it.
        Dim ma As String = NewMa()
        For lan As Integer = 1 To 2
            Using f As Form = MoForm(ten), mb As New MessageBoxAnswer(DialogResult.Yes)
                Dim g As UltraGrid = Find(Of UltraGrid)(f, luoi)
                Dim nav As BindingNavigator = f.Controls.OfType(Of BindingNavigator).Single()
                If lan = 1 Then
                    ' AddNewItem leaves the new row active. Its ma cell is made active so that ma
                    ' and the values fill the columns in order.
                    nav.AddNewItem.PerformClick()
                    g.ActiveCell = g.ActiveRow.Cells("ma")
                    TypeRow(g, {ma}.Concat(values).ToArray())
                Else
                    g.ActiveRow = RowOf(g, ma)
                    nav.DeleteItem.PerformClick()
                End If
                ' luu is the key of the navigator's save item, which is clicked after both the add
                ' and the delete.
                nav.Items(luu).PerformClick()
                ' The navigator's add, delete and save raise no message box.
                Assert.Empty(mb.Texts)
            End Using
            ' Expected count is 2 - lan: one row after round 1 (the add) and none after round 2
            ' (the delete).
            Assert.Equal(2 - lan, Db(bang, ma).Length)
        Next
    End Sub

    <Fact>
    Public Sub Form3ButtonsAndCtrlKeysAddSaveAndDelete()
        Dim ma As String = NewThu()
        Using f As Form3 = MoForm("Form3"), mb As New MessageBoxAnswer(DialogResult.Yes)
            f.UltraButton2.PerformClick()
            TypeRow(f.Tbl_testIUltraGrid, ma, "a " & ma, "12/12/2012", "gc")
            ' Ctrl+S saves the first row. Ctrl+N then starts a second row with the same ma, which
            ' UltraButton1 saves.
            Key(f, Keys.Control Or Keys.S)
            Assert.Single(Db("tbl_test", ma))
            Key(f, Keys.Control Or Keys.N)
            TypeRow(f.Tbl_testIUltraGrid, ma, "b " & ma, "12/12/2012", "gc")
            f.UltraButton1.PerformClick()
            Assert.Equal({"a " & ma, "b " & ma}, Db("tbl_test", ma).Select(Function(r) r("ten")).OrderBy(Function(t) t))
        End Using
        Using f As Form3 = MoForm("Form3"), mb As New MessageBoxAnswer(DialogResult.Yes)
            ' Rows are found by ten because both share ma.
            f.Tbl_testIUltraGrid.ActiveRow = RowOf(f.Tbl_testIUltraGrid, "a " & ma, "ten")
            Key(f, Keys.Control Or Keys.D)
            Assert.Equal({"b " & ma}, Db("tbl_test", ma).Select(Function(r) r("ten")))
            f.Tbl_testIUltraGrid.ActiveRow = RowOf(f.Tbl_testIUltraGrid, "b " & ma, "ten")
            f.UltraButton3.PerformClick()
            Assert.Empty(Db("tbl_test", ma))
            ' Two identical prompts, one for the Ctrl+D delete and one for the UltraButton3
            ' delete.
            Assert.Equal(Enumerable.Repeat("Bạn có muốn xóa dòng này không ?", 2), mb.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Form4NavigatorAddsSavesAndDeletes()
        NavigatorJob("Form4", "Tbl_testIUltraGrid", "Tbl_testBindingNavigatorSaveItem", "tbl_test", "tên", "12/12/2012", "gc")
    End Sub

    <Fact>
    Public Sub Form5SavesAnEditOnLeavingTheCellDeletesAndGivesANewRowTheDefaultDate()
        Dim ma As String = NewThu()
        AddTests(ma, "x")
        Using f As Form5 = MoForm("Form5"), mb As New MessageBoxAnswer(DialogResult.Yes)
            Dim g As IUltraGrid = f.Tbl_testIUltraGrid
            g.ActiveCell = RowOf(g, ma).Cells("ten")
            TypeText(g, "y") : Key(g, Keys.Enter)
            ' The edit is in the database after Enter alone, with no save step.
            Assert.Equal("y", Db("tbl_test", ma)(0)("ten"))
            g.ActiveRow = RowOf(g, ma)
            f.UltraButton2.PerformClick()
            Assert.Empty(Db("tbl_test", ma))
            f.UltraButton1.PerformClick()
            ' UltraButton1's new row starts with the default date of 12 December 2012.
            Assert.Equal(New Date(2012, 12, 12), g.ActiveRow.Cells("ngay").Value)
            Assert.Equal({"Bạn có muốn xóa dòng này không ?"}, mb.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Form6NavigatorAddsSavesAndDeletesTbl_thu()
        NavigatorJob("Form6", "Tbl_thuIUltraGrid", "Tbl_thuBindingNavigatorSaveItem", "tbl_thu", "tên", "gc")
    End Sub

    <Fact>
    Public Sub Form7ListsTbl_thuSavesAnEditAtOnceAndDeletesTheCurrentRow()
        Dim ma As String = NewThu()
        AddTests(ma, "x")
        Using f As Form7 = MoForm("Form7"), mb As New MessageBoxAnswer(DialogResult.Yes)
            ' The tbl_thu drop-down lists the code returned by NewThu.
            Assert.Contains(f.Tbl_thuIUltraDropDown.Rows.Cast(Of UltraGridRow), Function(r) ma.Equals(r.Cells("ma").Value))
            Dim g As IUltraGrid = f.Tbl_testIUltraGrid
            g.ActiveCell = RowOf(g, ma).Cells("ghichu")
            TypeText(g, "gc") : Key(g, Keys.Enter)
            Assert.Equal("gc", Db("tbl_test", ma)(0)("ghichu"))
            g.ActiveRow = RowOf(g, ma)
            ' The Xoa item of the second grid's menu deletes the row made active in the first
            ' grid, and the database confirms it.
            f.Tbl_testIUltraGrid1.ContextMenuStrip.Items("Xoa").PerformClick()
            Assert.Empty(Db("tbl_test", ma))
            Assert.Equal({"Bạn có muốn xóa dòng này không ?"}, mb.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Form8ButtonsAddAPickedRowSaveAndDelete()
        Dim ma As String = NewThu()
        Using f As Form8 = MoForm("Form8"), mb As New MessageBoxAnswer(DialogResult.Yes)
            Dim g As IUltraGrid = f.Tbl_testIUltraGrid
            f.UltraButton1.PerformClick()
            ' Types the code, then Down picks it from the list and Enter accepts it. The pick
            ' fills ten and ghichu, which are asserted later as "tên " & ma and "gc " & ma.
            TypeText(g, ma) : Key(g, Keys.Down) : Key(g, Keys.Enter)
            ' This Enter passes over the ten that the pick filled, so only the date is typed next.
            Key(g, Keys.Enter)
            TypeRow(g, "12/12/2012")
            f.UltraButton3.PerformClick()
            Assert.Equal({"tên " & ma, "gc " & ma}, {Db("tbl_test", ma)(0)("ten"), Db("tbl_test", ma)(0)("ghichu")})
        End Using
        Using f As Form8 = MoForm("Form8"), mb As New MessageBoxAnswer(DialogResult.Yes)
            f.Tbl_testIUltraGrid.ActiveRow = RowOf(f.Tbl_testIUltraGrid, ma)
            ' UltraButton2 deletes the row chosen in this new opening. The answered prompt is not
            ' checked here.
            f.UltraButton2.PerformClick()
            Assert.Empty(Db("tbl_test", ma))
        End Using
    End Sub

    <Fact>
    Public Sub Form11NavigatorShowsSavesAndDeletes()
        NavigatorJob("Form11", "Tbl_testIUltraGrid", "Tbl_testBindingNavigatorSaveItem", "tbl_test", "tên", "12/12/2012", "gc")
    End Sub

    <Fact>
    Public Sub Form12AddsThroughItsMenuSavesAndFiltersTbl_thu()
        Dim ma As String = NewMa()
        Using f As Form12 = MoForm("Form12"), mb As New MessageBoxAnswer(DialogResult.Yes)
            Dim g As IUltraGrid = f.Tbl_testIUltraGrid
            g.ContextMenuStrip.Items("TaoMoi").PerformClick()
            TypeRow(g, ma, "tên " & ma, "gc")
            ' UltraButton1 saves, writing a single tbl_thu row with ma.
            f.UltraButton1.PerformClick()
            Assert.Single(Db("tbl_thu", ma))
            Find(Of TextBox)(f, "Filter_ma").Text = ma
            ' Typing ma into the filter box leaves exactly one row that is not filtered out: the
            ' one just added.
            Assert.Equal(ma, g.Rows.Cast(Of UltraGridRow).Single(Function(r) Not r.IsFilteredOut).Cells("ma").Value)
        End Using
    End Sub
End Class
End Namespace
