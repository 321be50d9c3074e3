Namespace Grid.Tests
Public Class DataTests
    ''' <summary>
    ''' Each typed adapter, called late-bound as IUltraGrid calls it, writes a new row (getting the
    ''' server's id back), an edit and a delete, and a refill shows each of them.
    ''' </summary>
    <Theory>
    <InlineData("tbl_test")>
    <InlineData("tbl_thu")>
    <InlineData("tbl_test_log")>
    <InlineData("dmkhachhang")>
    Public Sub AdapterSavesWhatARefillReadsBack(ByVal table As String)
        Dim ds As DataSet = If(table = "dmkhachhang", CType(New erpharmaDataSet, DataSet), New test4DataSet)
        Dim adapter As Object = Activator.CreateInstance(GetType(test4DataSet).Assembly.GetType("Grid." & ds.DataSetName & "TableAdapters." & table & "TableAdapter"))
        Dim dt As DataTable = ds.Tables(table)
        Dim ma As String = NewMa()
        Dim row As DataRow = dt.NewRow
        For Each c As DataColumn In dt.Columns
            If Not c.AllowDBNull AndAlso Not c.AutoIncrement Then row(c) = If(c.DataType Is GetType(Date), CObj(New Date(2012, 12, 12)), ma)
        Next
        dt.Rows.Add(row)
        adapter.Update(dt)
        Assert.True(row("id") > 0)
        If dt.Columns.Contains("ngay") Then Assert.Equal(New Date(2012, 12, 12), Refill(adapter, dt, ma)("ngay"))
        Refill(adapter, dt, ma)("ten") = "sửa"
        adapter.Update(dt)
        Assert.Equal("sửa", Refill(adapter, dt, ma)("ten"))
        Refill(adapter, dt, ma).Delete()
        adapter.Update(dt)
        Assert.Null(Refill(adapter, dt, ma))
    End Sub

    ''' <summary>
    ''' UpdateAll writes the inserts, edits and deletes of both tables and leaves the DataSet
    ''' without changes.
    ''' </summary>
    <Fact>
    Public Sub UpdateAllWritesEveryTablesChanges()
        Dim tam As test4DataSetTableAdapters.TableAdapterManager = NewManager()
        Dim ds As New test4DataSet
        Dim ma As String = NewMa()
        ds.tbl_test.Rows.Add(ma, "a", Date.Today, Nothing)
        ds.tbl_test.Rows.Add(ma & "b", "b", Date.Today, Nothing)
        ds.tbl_thu.Rows.Add(ma, "c", Nothing)
        Assert.Equal(3, tam.UpdateAll(ds))
        ds.tbl_test.Select("ma = '" & ma & "'")(0)("ten") = "sửa"
        ds.tbl_thu.Select("ma = '" & ma & "'")(0).Delete()
        Assert.Equal(2, tam.UpdateAll(ds))
        Assert.False(ds.HasChanges)
        Dim check As New test4DataSet
        tam.tbl_testTableAdapter.Fill(check.tbl_test)
        tam.tbl_thuTableAdapter.Fill(check.tbl_thu)
        Assert.Equal("sửa", check.tbl_test.Select("ma = '" & ma & "'")(0)("ten"))
        Assert.Single(check.tbl_test.Select("ma = '" & ma & "b'"))
        Assert.Empty(check.tbl_thu.Select("ma = '" & ma & "'"))
    End Sub

    ''' <summary>
    ''' UpdateAll runs in one transaction: when an edit fails (its row was deleted meanwhile), the
    ''' insert written before it is undone and stays pending in the DataSet.
    ''' </summary>
    <Fact>
    Public Sub UpdateAllUndoesEverythingWhenOneRowFails()
        Dim tam As test4DataSetTableAdapters.TableAdapterManager = NewManager()
        Dim ds As New test4DataSet
        Dim ma As String = NewMa()
        ds.tbl_test.Rows.Add(ma, "a", Date.Today, Nothing)
        ds.tbl_test.Rows.Add(ma & "b", "b", Date.Today, Nothing)
        tam.UpdateAll(ds)
        Dim other As New test4DataSet
        tam.tbl_testTableAdapter.Fill(other.tbl_test)
        other.tbl_test.Select("ma = '" & ma & "'")(0).Delete()
        tam.tbl_testTableAdapter.Update(other.tbl_test)
        Dim added As DataRow = ds.tbl_test.Rows.Add(ma & "n", "n", Date.Today, Nothing)
        ds.tbl_test.Select("ma = '" & ma & "'")(0)("ten") = "sửa"
        Assert.Throws(Of DBConcurrencyException)(Sub() tam.UpdateAll(ds))
        Assert.Equal(DataRowState.Added, added.RowState)
        tam.tbl_testTableAdapter.Fill(other.tbl_test)
        Assert.Empty(other.tbl_test.Select("ma = '" & ma & "n'"))
    End Sub

    ''' <summary>
    ''' The adapter's original-value check: an edit and a delete of a row that another user changed since it was read
    ''' are both refused, and the other user's change stays.
    ''' </summary>
    <Fact>
    Public Sub EditAndDeleteOfARowChangedMeanwhileAreRefused()
        Dim adapter As New test4DataSetTableAdapters.tbl_testTableAdapter
        Dim ma As String = NewMa()
        AddTests(ma, "a")
        Dim mine As New test4DataSet, theirs As New test4DataSet
        Dim stale As DataRow = Refill(adapter, theirs.tbl_test, ma)
        Refill(adapter, mine.tbl_test, ma)("ghichu") = "mine"
        Assert.Equal(1, adapter.Update(mine.tbl_test))
        stale("ten") = "theirs"
        Assert.Throws(Of DBConcurrencyException)(Function() adapter.Update(theirs.tbl_test))
        stale.Delete()
        Assert.Throws(Of DBConcurrencyException)(Function() adapter.Update(theirs.tbl_test))
        Dim saved As DataRow = Db("tbl_test", ma).Single()
        Assert.Equal({"a", "mine"}, {saved("ten"), saved("ghichu")})
    End Sub

    <Fact>
    Public Sub SetDinhDangVietNamUsesDayMonthYear()
        Dim saved As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            M_Config.setDinhDangVietNam()
            Assert.Equal("25/12/2012", New Date(2012, 12, 25).ToShortDateString)
            Assert.Equal(New Date(2012, 12, 5), CDate("05/12/2012"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = saved
        End Try
    End Sub

    Private Shared Function NewManager() As test4DataSetTableAdapters.TableAdapterManager
        Return New test4DataSetTableAdapters.TableAdapterManager With {.tbl_testTableAdapter = New test4DataSetTableAdapters.tbl_testTableAdapter, .tbl_thuTableAdapter = New test4DataSetTableAdapters.tbl_thuTableAdapter}
    End Function

    Private Shared Function Refill(ByVal adapter As Object, ByVal dt As DataTable, ByVal ma As String) As DataRow
        adapter.Fill(dt)
        Dim rows As DataRow() = dt.Select("ma = '" & ma & "'")
        Return If(rows.Length = 0, Nothing, rows(0))
    End Function
End Class
End Namespace
