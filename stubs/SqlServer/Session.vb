' Stand-in for SQL Server (part of SqlServer.exe): one connection's database work, T-SQL handed on to SQLite.
Imports System.Globalization
Imports Mono.Data.Sqlite

''' <summary>
''' Execute splits a T-SQL batch into statements, rewrites each for SQLite and returns one SqlResult
''' per statement, typing result columns as SQL Server kinds and converting values to match. Use
''' must open a database first; a missing file is built from the schema script under a lock shared
''' by all sessions. IDENTITY is emulated by the __identity counter table and a trigger per table,
''' and SCOPE_IDENTITY is passed back in as a parameter.
''' </summary>
Public Class SqlCol
    Public Name As String, Kind As String, Size As Integer, Prec As Byte, Scale As Byte
End Class

' One statement's outcome: a result set (Cols/Rows), a row count (-1: none) or an error.
Public Class SqlResult
    Public Cols As List(Of SqlCol), Rows As New List(Of Object()), Count As Long = -1, CurCmd As Integer
    Public Err As String, Number As Integer
End Class

Public Class SqlError
    Inherits Exception
    Public Number As Integer
    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

Public Class Session
    Public Shared DataDir As String, SchemaDir As String
    Private Shared ReadOnly CreateLock As New Object
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private Shared ReadOnly Literals As New Regex("'(?:[^']|'')*'?|--[^\r\n]*|/\*[\s\S]*?\*/")
    Private conn As SqliteConnection, noCount As Boolean, inTran As Boolean
    ' SCOPE_IDENTITY(): the identity value of this connection's last INSERT.
    Private scopeIdentity As Object = DBNull.Value

    ' Opens dataDir/db.db; a missing file is made by running schemaDir/db.sql through Execute.
    Public Sub Use(db As String)
        Close()
        Dim file = Path.Combine(DataDir, db & ".db")
        SyncLock CreateLock
            If Not IO.File.Exists(file) Then
                Dim script = Path.Combine(SchemaDir, db & ".sql")
                If Not IO.File.Exists(script) Then Throw New SqlError(4060, $"Cannot open database ""{db}"" requested by the login. The login failed.")
                Connect(file)
                For Each batch In Regex.Split(IO.File.ReadAllText(script), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                    Dim failed = Execute(batch, Nothing).Find(Function(r) r.Err IsNot Nothing)
                    If failed IsNot Nothing Then
                        Close()
                        IO.File.Delete(file)
                        Throw New SqlError(failed.Number, $"{script}: {failed.Err}")
                    End If
                Next
                Return
            End If
        End SyncLock
        Connect(file)
    End Sub

    Private Sub Connect(file As String)
        conn = New SqliteConnection("Data Source=" & file)
        conn.Open()
        Using cmd As New SqliteCommand("PRAGMA busy_timeout=30000", conn)
            cmd.ExecuteNonQuery()
        End Using
        Exec("CREATE TABLE IF NOT EXISTS __identity (tbl TEXT PRIMARY KEY, col TEXT, seq INTEGER)")
    End Sub

    Public Sub Close()
        If conn IsNot Nothing Then conn.Dispose()
        conn = Nothing
        inTran = False
    End Sub

    ' Transaction manager requests: "BEGIN IMMEDIATE", "COMMIT", "ROLLBACK".
    Public Sub Tran(op As String)
        ' A COMMIT or ROLLBACK with no open transaction does nothing here, where SQL Server raises
        ' an error.
        If op <> "BEGIN IMMEDIATE" AndAlso Not inTran Then Return
        Exec(op)
        inTran = op = "BEGIN IMMEDIATE"
    End Sub

    ' Runs a T-SQL batch statement by statement; stops at the first error, which is the last result.
    Public Function Execute(sql As String, params As Dictionary(Of String, Object)) As List(Of SqlResult)
        Dim results As New List(Of SqlResult)
        For Each stmt In Statements(sql)
            Dim kw = Regex.Match(stmt, "^\s*(\w+)").Groups(1).Value.ToUpperInvariant()
            If kw = "" Then Continue For
            Dim res As New SqlResult
            results.Add(res)
            Try
                If kw = "SET" Then
                    ' Only NOCOUNT is applied; any other SET is accepted and ignored, leaving an
                    ' empty result.
                    Dim m = Regex.Match(stmt, "^\s*SET\s+NOCOUNT\s+(ON|OFF)\b", RegexOptions.IgnoreCase)
                    If m.Success Then noCount = m.Groups(1).Value.ToUpperInvariant() = "ON"
                    Continue For
                End If
                If conn Is Nothing Then Throw New SqlError(4060, "No database is open.")
                RunStatement(stmt, kw, params, res)
                If noCount Then res.Count = -1
            Catch ex As Exception
                res.Cols = Nothing
                res.Err = ex.Message.Replace(vbCr, "").Replace(vbLf, " ")
                ' SQLite failures come back as number 50000, and the batch stops at the first
                ' failing statement, where SQL Server goes on after many statement-level errors.
                res.Number = If(TypeOf ex Is SqlError, CType(ex, SqlError).Number, 50000)
                Exit For
            End Try
        Next
        Return results
    End Function

    Private Sub RunStatement(stmt As String, kw As String, params As Dictionary(Of String, Object), res As SqlResult)
        Dim identity As Match = Nothing
        If kw = "CREATE" Then
            stmt = Regex.Replace(stmt, "\b(NON)?CLUSTERED\b", "", RegexOptions.IgnoreCase)
            ' IDENTITY column: a trigger fills it from the table's counter in __identity, so the declared type stays
            ' as written and a value is never given twice.
            identity = Regex.Match(stmt, "([\w\[\]]+)\s+\w+(?:\s*\([\d\s,]*\))?(\s+IDENTITY\s*(?:\(\s*\d+\s*,\s*\d+\s*\))?(?:\s+NOT\s+NULL)?)", RegexOptions.IgnoreCase)
            ' Seed and increment are dropped: values run 1, 2, 3 from the counter, so
            ' IDENTITY(100, 5) still starts at 1.
            If identity.Success Then stmt = stmt.Remove(identity.Groups(2).Index, identity.Groups(2).Length)
        End If
        Using cmd As New SqliteCommand(stmt, conn)
            If stmt.Contains("@__identity") Then cmd.Parameters.AddWithValue("@__identity", scopeIdentity)
            If params IsNot Nothing Then
                For Each p In params
                    cmd.Parameters.AddWithValue(p.Key, ToSqlite(p.Value))
                Next
            End If
            Using r = cmd.ExecuteReader()
                If r.FieldCount > 0 Then
                    Dim decl(r.FieldCount - 1) As String
                    For i = 0 To decl.Length - 1
                        decl(i) = r.GetDataTypeName(i)
                    Next
                    While r.Read()
                        Dim row(r.FieldCount - 1) As Object
                        r.GetValues(row)
                        res.Rows.Add(row)
                    End While
                    res.Cols = New List(Of SqlCol)
                    For i = 0 To decl.Length - 1
                        res.Cols.Add(ColType(r.GetName(i), decl(i), res.Rows, i))
                        For Each row In res.Rows
                            row(i) = ToClr(res.Cols(i).Kind, row(i))
                        Next
                    Next
                    res.CurCmd = &HC1
                    res.Count = res.Rows.Count
                Else
                    r.Close()
                    res.CurCmd = Array.IndexOf({"INSERT", "DELETE", "UPDATE"}, kw) + &HC3
                    If res.CurCmd >= &HC3 Then res.Count = r.RecordsAffected Else res.CurCmd = 0
                End If
            End Using
        End Using
        If identity IsNot Nothing AndAlso identity.Success Then
            Dim table = Regex.Match(stmt, "^\s*CREATE\s+TABLE\s+([^\s(]+)", RegexOptions.IgnoreCase).Groups(1).Value.Trim("["c, "]"c)
            Dim col = identity.Groups(1).Value.Trim("["c, "]"c)
            Scalar("INSERT INTO __identity VALUES (@p0, @p1, 0)", table, col)
            ' Only a NULL column fires the trigger, so an INSERT naming a value is accepted
            ' without IDENTITY_INSERT and does not move the counter.
            Exec($"CREATE TRIGGER [{table}_identity] AFTER INSERT ON [{table}] FOR EACH ROW WHEN new.[{col}] IS NULL " &
                $"BEGIN UPDATE __identity SET seq = seq + 1 WHERE tbl = '{table}'; " &
                $"UPDATE [{table}] SET [{col}] = (SELECT seq FROM __identity WHERE tbl = '{table}') WHERE rowid = new.rowid; END")
        ElseIf kw = "INSERT" Then
            Dim table = Regex.Match(stmt, "^\s*INSERT\s+INTO\s+([^\s(]+)", RegexOptions.IgnoreCase).Groups(1).Value.Trim("["c, "]"c)
            Dim col = Scalar("SELECT col FROM __identity WHERE tbl = @p0 COLLATE NOCASE", table)
            If col IsNot Nothing Then scopeIdentity = Scalar($"SELECT [{col}] FROM [{table}] WHERE rowid = last_insert_rowid()")
        End If
    End Sub

    Private Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using cmd As New SqliteCommand(sql, conn)
            For k = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & k, values(k))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Sub Exec(sql As String)
        Using cmd As New SqliteCommand(sql, conn)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' Splits on ';' outside literals and comments; drops comments; rewrites what SQLite does not take.
    Private Shared Function Statements(sql As String) As List(Of String)
        Dim list As New List(Of String), sb As New StringBuilder, pos = 0
        Dim addCode = Sub(code As String)
                          Dim parts = FixCode(code).Split(";"c)
                          sb.Append(parts(0))
                          For k = 1 To parts.Length - 1
                              list.Add(sb.ToString())
                              sb.Clear().Append(parts(k))
                          Next
                      End Sub
        For Each m As Match In Literals.Matches(sql)
            Dim code = sql.Substring(pos, m.Index - pos)
            If m.Value.StartsWith("'") Then
                addCode(Regex.Replace(code, "(?<![\w@#$])N$", "", RegexOptions.IgnoreCase))
                sb.Append(m.Value)
            Else
                addCode(code & " ")
            End If
            pos = m.Index + m.Length
        Next
        addCode(sql.Substring(pos))
        list.Add(sb.ToString())
        Return list
    End Function

    Private Shared Function FixCode(code As String) As String
        code = Regex.Replace(code, "(\[dbo\]|\bdbo)\s*\.\s*", "", RegexOptions.IgnoreCase)
        ' Both SCOPE_IDENTITY() and @@IDENTITY read the same value, which SQL Server keeps apart
        ' when triggers insert rows.
        Return Regex.Replace(code, "\bSCOPE_IDENTITY\s*\(\s*\)|@@IDENTITY\b", "@__identity", RegexOptions.IgnoreCase)
    End Function

    ' The SQL Server type of a result column: from its declared type, or for an expression from its values.
    Private Shared Function ColType(name As String, decl As String, rows As List(Of Object()), i As Integer) As SqlCol
        Dim c As New SqlCol With {.Name = name, .Size = 4000, .Prec = 18}
        Dim m = Regex.Match(If(decl, "").ToLowerInvariant(), "^\s*(\w*)\s*(?:\(\s*(\d+)\s*(?:,\s*(\d+)\s*)?\))?")
        Dim t = m.Groups(1).Value
        If m.Groups(2).Success Then c.Size = Math.Min(CInt(m.Groups(2).Value), 4000) : c.Prec = CByte(Math.Min(CInt(m.Groups(2).Value), 38))
        If m.Groups(3).Success Then c.Scale = CByte(m.Groups(3).Value)
        If t = "" Then
            Dim v = rows.Select(Function(r) r(i)).FirstOrDefault(Function(x) x IsNot Nothing AndAlso Not TypeOf x Is DBNull)
            If TypeOf v Is Long Then
                t = If(rows.All(Function(r) Not TypeOf r(i) Is Long OrElse Math.Abs(CLng(r(i))) <= Integer.MaxValue), "int", "bigint")
            ElseIf TypeOf v Is Double Then
                t = "float"
            ElseIf TypeOf v Is Decimal Then
                t = "decimal" : c.Prec = 38 : c.Scale = CByte((Decimal.GetBits(CDec(v))(3) >> 16) And 255)
            ElseIf TypeOf v Is DateTime Then
                t = "datetime"
            End If
        End If
        Select Case t
            Case "int", "integer" : c.Kind = "int"
            Case "bigint", "smallint", "tinyint", "bit", "float", "datetime", "smalldatetime" : c.Kind = t
            Case "real", "double" : c.Kind = "float"
            Case "date", "datetime2" : c.Kind = "datetime"
            Case "decimal", "numeric" : c.Kind = "decimal"
            Case "money", "smallmoney" : c.Kind = "decimal" : c.Prec = If(t = "money", 19, 10) : c.Scale = 4
            Case Else : c.Kind = "nvarchar"
        End Select
        Return c
    End Function

    Private Shared Function ToClr(kind As String, v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        Select Case kind
            Case "int", "bigint", "smallint", "tinyint" : Return Convert.ToInt64(v, Inv)
            Case "bit" : Return If(TypeOf v Is Boolean, v, Convert.ToDecimal(v, Inv) <> 0)
            Case "decimal" : Return Convert.ToDecimal(v, Inv)
            Case "float" : Return Convert.ToDouble(v, Inv)
            Case "datetime", "smalldatetime" : Return If(TypeOf v Is DateTime, v, DateTime.Parse(CStr(v), Inv))
            Case Else : Return If(TypeOf v Is DateTime, ToSqlite(v), Convert.ToString(v, Inv))
        End Select
    End Function

    ' Parameter values as SQLite stores them: dates as ISO text, decimals as integer or real, bits as 0/1.
    Private Shared Function ToSqlite(v As Object) As Object
        If v Is Nothing Then Return DBNull.Value
        If TypeOf v Is DateTime Then Return CDate(v).ToString(If(CDate(v).Millisecond = 0, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff"), Inv)
        If TypeOf v Is Decimal Then Return If(Decimal.Truncate(CDec(v)) = CDec(v) AndAlso Math.Abs(CDec(v)) < 1000000000000000000D, CLng(v), CDbl(v))
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Single Then Return CDbl(v)
        If TypeOf v Is Guid Then Return v.ToString()
        Return v
    End Function
End Class
