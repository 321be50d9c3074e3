Imports System.Drawing
Imports Infragistics.Win.UltraWinGrid
Namespace Grid.Tests
Public Class ComboPrintLayoutTests
    Private Shared Function ThuTable(ByVal rows As Integer) As DataTable
        Dim t As New DataTable("tbl_thu")
        t.Columns.Add("ma", GetType(String))
        t.Columns.Add("ten", GetType(String))
        t.Columns.Add("ghichu", GetType(String))
        t.Columns.Add("id", GetType(Integer))
        For i As Integer = 1 To rows
            t.Rows.Add(If(i Mod 2 = 0, "b", "a") & i, If(i Mod 2 = 0, "Berry", "Apple") & i, "x", i)
        Next
        Return t
    End Function

    ''' <summary>Raises a control's KeyDown as the key going down would.</summary>
    Private Shared Sub KeyDown(ByVal c As Control, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>
    ''' Typing in IUltraCombo opens its list narrowed to the rows holding the text, and keeps the text; Enter closes the
    ''' list when the text is no ValueMember of the table given to setDataTable, and leaves it open when it is one.
    ''' </summary>
    <Fact>
    Public Sub ComboTypingNarrowsListAndEnterChecksTheTable()
        Dim t As DataTable = ThuTable(4)
        Using f As New Form
            Dim cbo As New IUltraCombo
            f.Controls.Add(cbo)
            f.Show()
            cbo.DataSource = t
            cbo.DisplayMember = "ma"
            cbo.ValueMember = "id"
            cbo.setDataTable(t)
            cbo.Textbox.Focus()
            KeyDown(cbo.Textbox, Keys.B)
            cbo.Textbox.SelectedText = "b"
            Application.DoEvents()
            Assert.True(cbo.IsDroppedDown)
            Assert.Equal({"b2", "b4"}, cbo.Rows.Cast(Of UltraGridRow).Select(Function(r) r.Cells("ma").Text).ToArray())
            Assert.Equal("b", cbo.Text)
            Assert.Equal(1, cbo.Textbox.SelectionStart)
            KeyDown(cbo.Textbox, Keys.Enter)
            Assert.False(cbo.IsDroppedDown)
            cbo.Text = "4"
            cbo.ToggleDropdown()
            KeyDown(cbo.Textbox, Keys.Enter)
            Assert.True(cbo.IsDroppedDown)
        End Using
    End Sub

    ''' <summary>
    ''' setThemUltraGrid makes the grid the drop-down of the editor's left button: a click shows the hidden grid
    ''' under the editor, and the grid's getThoat (CloseEditorButtonDropDowns) puts it back hidden on its form.
    ''' </summary>
    <Fact>
    Public Sub ComboEditorButtonDropsDownItsGrid()
        Using f As New Form
            Dim grid As New IUltraGrid With {.Visible = False}
            Dim editor As New IUltraComBoEditor
            f.Controls.Add(grid)
            f.Controls.Add(editor)
            f.Show()
            editor.setThemUltraGrid(grid)
            grid.setUltraComboEditor(editor)
            editor.Controls.OfType(Of Button).Single().PerformClick()
            Assert.True(grid.Visible)
            Assert.True(grid.FindForm().Top >= editor.PointToScreen(Point.Empty).Y + editor.Height)
            grid.getThoat()
            Assert.False(grid.Visible)
            Assert.Same(f, grid.Parent)
        End Using
    End Sub

    ''' <summary>
    ''' Form21's first button saves the layout of the grid it was given, its second loads that file into its own grid:
    ''' hidden columns, order, captions and widths come across, though the file held a longer earlier one.
    ''' </summary>
    <Fact>
    Public Sub Form21SavesOneGridsLayoutAndLoadsItIntoAnother()
        Dim t As DataTable = ThuTable(2)
        Dim bs As New BindingSource With {.DataSource = t}
        Dim source As New IUltraGrid With {.DataSource = bs}
        With source.DisplayLayout.Bands(0)
            .Columns("ghichu").Hidden = True
            .Columns("ten").Header.Caption = "Tên"
            .Columns("ten").Header.VisiblePosition = 0
            .Columns("ma").Header.VisiblePosition = 1
            .Columns("ma").Width = 37
        End With
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.GetFullPath("C:\test1.xml")))
        IO.File.WriteAllText("C:\test1.xml", New String("x"c, 10000)) ' a longer earlier file, which Save replaces whole
        Try
            Using f As New Form21(New IUltraDropDown, source, bs, t, Nothing)
                f.Show()
                CType(f.Controls("Button1"), Button).PerformClick()
                Assert.DoesNotContain("xxx", IO.File.ReadAllText("C:\test1.xml"))
                CType(f.Controls("Button2"), Button).PerformClick()
                Dim cols = CType(f.Controls("IUltraGrid1"), IUltraGrid).DisplayLayout.Bands(0).Columns
                Assert.True(cols("ghichu").Hidden)
                Assert.False(cols("ma").Hidden)
                Assert.Equal("Tên", cols("ten").Header.Caption)
                Assert.Equal({0, 1}, {cols("ten").Header.VisiblePosition, cols("ma").Header.VisiblePosition})
                Assert.Equal(37, cols("ma").Width)
            End Using
        Finally
            IO.File.Delete("C:\test1.xml")
        End Try
    End Sub

    ''' <summary>
    ''' The row count every IUltraGrid adds and setSummaries' sum show under the grid and follow its rows; setGroupBy
    ''' orders the rows by the column, setClearGroupBy brings back the list's order.
    ''' </summary>
    <Fact>
    Public Sub SummariesFollowTheRowsAndGroupBySortsThem()
        Dim t As DataTable = ThuTable(3)
        Using grid As New IUltraGrid With {.DataSource = New BindingSource With {.DataSource = t}}
            grid.setGiaoDienVua()
            grid.setSummaries("Tổng", "ID")
            Dim footer As Label = grid.Controls.OfType(Of Label).Single()
            Assert.Equal("Số dòng = 3    Tổng = 6", footer.Text)
            t.Rows.Add("c4", "Cherry4", "x", 4)
            Assert.Equal("Số dòng = 4    Tổng = 10", footer.Text)
            grid.setGroupBy("ten")
            Assert.Equal({"Apple1", "Apple3", "Berry2", "Cherry4"}, grid.Rows.Cast(Of UltraGridRow).Select(Function(r) r.Cells("ten").Text).ToArray())
            grid.setClearGroupBy()
            Assert.Equal({"Apple1", "Berry2", "Apple3", "Cherry4"}, grid.Rows.Cast(Of UltraGridRow).Select(Function(r) r.Cells("ten").Text).ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' The grid's printer menu item previews the grid page after page: every row's line of text reaches a page once,
    ''' under a caption line on each page.
    ''' </summary>
    <Fact>
    Public Sub PrinterMenuPreviewsEveryRowOfTheGrid()
        Dim pages As New List(Of Image)
        Using f As New Form, closer As New Timer With {.Interval = 100}
            Dim grid As New IUltraGrid With {.DataSource = ThuTable(120)}
            f.Controls.Add(grid)
            f.Show()
            grid.setChoPhepMenuStrip()
            AddHandler closer.Tick, Sub()
                                        For Each d In Application.OpenForms.OfType(Of Infragistics.Win.Printing.UltraPrintPreviewDialog).ToList()
                                            If pages.Count = 0 Then pages.AddRange(PageImages(d))
                                            If pages.Count > 0 Then d.Close()
                                        Next
                                    End Sub
            closer.Start()
            grid.ContextMenuStrip.Items("printer").PerformClick()
        End Using
        Assert.True(pages.Count > 1)
        Assert.Equal(120, pages.Sum(Function(p) InkLines(p) - 1))
    End Sub

    Private Shared Function PageImages(ByVal c As Control) As IEnumerable(Of Image)
        Return c.Controls.OfType(Of PictureBox).Select(Function(pb) CType(pb.Image.Clone(), Image)).
            Concat(c.Controls.Cast(Of Control).SelectMany(AddressOf PageImages)).ToList()
    End Function

    ''' <summary>Counts the separate bands of pixel rows holding ink on a page image.</summary>
    Private Shared Function InkLines(ByVal page As Image) As Integer
        Using bmp As New Bitmap(page)
            Dim count As Integer = 0, inInk As Boolean = False
            For y As Integer = 0 To bmp.Height - 1
                Dim ink As Boolean = False
                For x As Integer = 0 To bmp.Width - 1
                    If bmp.GetPixel(x, y).GetBrightness() < 0.9 Then
                        ink = True
                        Exit For
                    End If
                Next
                If ink AndAlso Not inInk Then count += 1
                inInk = ink
            Next
            Return count
        End Using
    End Function
End Class
End Namespace
