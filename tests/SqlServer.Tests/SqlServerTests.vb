' Tests of the SQL Server stand-in through System.Data.SqlClient; the stand-in must be running (port GRID_SQL_PORT, default 1433).
Public Class SqlServerTests
    Private Shared ReadOnly ConnectionString As String = $"Data Source=127.0.0.1,{If(Environment.GetEnvironmentVariable("GRID_SQL_PORT"), "1433")};Initial Catalog=test4;User ID=sa;Password=grid"
    Private Shared ReadOnly Day As New DateTime(2012, 12, 12, 10, 30, 0)
    Private Const Check = "(([ma] = @Original_ma) AND ([ten] = @Original_ten) AND ([ngay] = @Original_ngay) AND ((@IsNull_ghichu = 1 AND [ghichu] IS NULL) OR ([ghichu] = @Original_ghichu)) AND ([id] = @Original_id))"

    ' The commands of tbl_testTableAdapter (src/test4DataSetTableAdapters/tbl_testTableAdapter.Designer.vb).
    Private Shared Function Adapter(conn As SqlConnection) As SqlDataAdapter
        Dim a As New SqlDataAdapter("SELECT ma, ten, ngay, ghichu, id FROM dbo.tbl_test", conn)
        a.InsertCommand = Command(conn, "INSERT INTO [dbo].[tbl_test] ([ma], [ten], [ngay], [ghichu]) VALUES (@ma, @ten, @ngay, @ghichu);" & vbCrLf &
            "SELECT ma, ten, ngay, ghichu, id FROM tbl_test WHERE (id = SCOPE_IDENTITY())", "ma ten ngay ghichu")
        a.UpdateCommand = Command(conn, "UPDATE [dbo].[tbl_test] SET [ma] = @ma, [ten] = @ten, [ngay] = @ngay, [ghichu] = @ghichu WHERE " & Check & ";" & vbCrLf &
            "SELECT ma, ten, ngay, ghichu, id FROM tbl_test WHERE (id = @id)", "ma ten ngay ghichu Original_ma Original_ten Original_ngay IsNull_ghichu Original_ghichu Original_id id")
        a.DeleteCommand = Command(conn, "DELETE FROM [dbo].[tbl_test] WHERE " & Check, "Original_ma Original_ten Original_ngay IsNull_ghichu Original_ghichu Original_id")
        Return a
    End Function

    Private Shared Function Command(conn As SqlConnection, sql As String, names As String) As SqlCommand
        Dim c As New SqlCommand(sql, conn)
        For Each name In names.Split(" "c)
            Dim col = name.Replace("Original_", "").Replace("IsNull_", ""), isNull = name.StartsWith("IsNull_")
            Dim type = If(isNull, SqlDbType.Int, If(col = "id", SqlDbType.Decimal, If(col = "ngay", SqlDbType.SmallDateTime, SqlDbType.NVarChar)))
            c.Parameters.Add(New SqlParameter("@" & name, type, 0, ParameterDirection.Input, CByte(If(col = "id", 18, 0)), 0, col,
                If(name = col, DataRowVersion.Current, DataRowVersion.Original), isNull, Nothing, "", "", ""))
        Next
        Return c
    End Function

    Private Shared Function Open() As SqlConnection
        Dim conn As New SqlConnection(ConnectionString)
        conn.Open()
        Return conn
    End Function

    Private Shared Function Sql(conn As SqlConnection, text As String, ParamArray values As Object()) As Object
        Using c As New SqlCommand(text, conn)
            For i = 0 To values.Length - 1
                c.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return c.ExecuteScalar()
        End Using
    End Function

    Private Shared Function Unique() As String
        Return Guid.NewGuid().ToString("N")
    End Function

    <Fact>
    Public Sub Fill_GivesTheDeclaredTypes()
        Dim ma = Unique(), t As New DataTable
        Using conn = Open()
            Sql(conn, $"INSERT INTO dbo.tbl_test (ma, ten, ngay) VALUES (N'{ma}', N'Tên; it''s', '2012-12-12 10:30:00')")
            Adapter(conn).Fill(t)
        End Using
        Dim row = t.Select($"ma = '{ma}'").Single()
        Assert.Equal("Tên; it's", row("ten"))
        Assert.Equal(Day, row("ngay"))
        Assert.IsType(Of Decimal)(row("id"))
        Assert.Equal(DBNull.Value, row("ghichu"))
    End Sub

    <Fact>
    Public Sub Insert_RefreshesTheIdentity()
        Using conn = Open()
            Dim t As New DataTable, a = Adapter(conn)
            a.Fill(t)
            Dim first = t.Rows.Add(Unique(), "a", Day, DBNull.Value), second = t.Rows.Add(Unique(), "b", Day, "x")
            Assert.Equal(2, a.Update(t))
            Assert.NotEqual(first("id"), second("id"))
            Assert.Equal(second("ma"), Sql(conn, "SELECT ma FROM tbl_test WHERE id = @p0", second("id")))
            ' As on SQL Server, the identity of a deleted last row is not given again.
            Dim last As Decimal = second("id")
            second.Delete()
            a.Update(t)
            Dim third = t.Rows.Add(Unique(), "c", Day, DBNull.Value)
            a.Update(t)
            Assert.True(third("id") > last)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateAndDelete_CheckTheOriginalValues()
        Using conn = Open()
            Dim a = Adapter(conn), mine As New DataTable, theirs As New DataTable
            a.Fill(mine)
            Dim row = mine.Rows.Add(Unique(), "a", Day, DBNull.Value)
            a.Update(mine)
            a.Fill(theirs)
            Dim stale = theirs.Select($"ma = '{row("ma")}'").Single()
            row("ghichu") = "mine"
            Assert.Equal(1, a.Update(mine))
            stale("ten") = "theirs"
            Assert.Throws(Of DBConcurrencyException)(Function() a.Update(theirs))
            stale.Delete()
            Assert.Throws(Of DBConcurrencyException)(Function() a.Update(theirs))
            row.Delete()
            Assert.Equal(1, a.Update(mine))
            Assert.Null(Sql(conn, "SELECT ma FROM tbl_test WHERE ma = @p0", stale("ma", DataRowVersion.Original)))
        End Using
    End Sub

    <Fact>
    Public Sub Parameter_HoldingAQuote_IsStoredAsGiven()
        Dim ma = "O'Brien " & Unique()
        Using conn = Open()
            Sql(conn, "INSERT INTO tbl_test (ma, ten, ngay) VALUES (@p0, @p1, @p2)", ma, "it's", Day)
            Assert.Equal("it's", Sql(conn, "SELECT ten FROM tbl_test WHERE ma = @p0", ma))
        End Using
    End Sub

    <Fact>
    Public Sub BadSql_RaisesSqlException()
        Using conn = Open()
            Assert.Throws(Of SqlException)(Function() Sql(conn, "SELEC ma FROM tbl_test"))
            Assert.Equal(1, Sql(conn, "SELECT 1"))
        End Using
    End Sub

    <Fact>
    Public Sub Transaction_RollbackDropsAndCommitKeeps()
        Dim ma = Unique()
        For Each commit In {False, True}
            Using conn = Open()
                Dim a = Adapter(conn), t As New DataTable
                a.Fill(t)
                Dim tran = conn.BeginTransaction()
                a.InsertCommand.Transaction = tran
                t.Rows.Add(ma, commit.ToString(), Day, DBNull.Value)
                a.Update(t)
                If commit Then tran.Commit() Else tran.Rollback()
            End Using
        Next
        Using conn = Open()
            Assert.Equal("True", Sql(conn, "SELECT ten FROM tbl_test WHERE ma = @p0", ma))
            Assert.Equal(1, Sql(conn, "SELECT COUNT(*) FROM tbl_test WHERE ma = @p0", ma))
        End Using
    End Sub
End Class
