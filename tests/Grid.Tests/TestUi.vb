Imports System.Reflection
''' <summary>
''' Drives the program as a person would: opens a form as the start does, finds its controls, presses keys and types
''' through a control's own OnKeyDown/OnKeyPress, as a keyboard's do.
''' </summary>
Public Module TestUi
    Public Function MoForm(ByVal ten As String) As Form
        Dim f As Form = CType(Activator.CreateInstance(GetType(Grid.Program).Assembly.GetType("Grid." & ten, True, True)), Form)
        f.Show()
        Application.DoEvents()
        Return f
    End Function
    Public Function Find(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function
    Public Sub Key(ByVal c As Control, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub
    ''' <summary>A fresh code for a ma column, so tests don't depend on each other's rows.</summary>
    Public Function NewMa() As String
        Return "f" & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function
    ''' <summary>A tbl_thu row (the ma drop-downs' list) written straight to the database.</summary>
    Public Sub AddThu(ByVal ma As String, ByVal ten As String, Optional ByVal ghichu As Object = Nothing)
        Dim ds As New Grid.test4DataSet
        ds.tbl_thu.Rows.Add(ma, ten, ghichu)
        Call New Grid.test4DataSetTableAdapters.tbl_thuTableAdapter().Update(ds.tbl_thu)
    End Sub
    ''' <summary>A tbl_thu row with a fresh code.</summary>
    Public Function NewThu() As String
        Dim ma As String = NewMa()
        AddThu(ma, "tên " & ma, "gc " & ma)
        Return ma
    End Function
    ''' <summary>tbl_test rows written straight to the database, one per ten.</summary>
    Public Sub AddTests(ByVal ma As String, ByVal ParamArray tens As String())
        Dim ds As New Grid.test4DataSet
        For Each ten As String In tens
            ds.tbl_test.Rows.Add(ma, ten, New Date(2012, 12, 12), Nothing)
        Next
        Call New Grid.test4DataSetTableAdapters.tbl_testTableAdapter().Update(ds.tbl_test)
    End Sub
    ''' <summary>The rows of table t (tbl_thu, tbl_test or tbl_test_log) holding ma, refilled from the database.</summary>
    Public Function Db(ByVal t As String, ByVal ma As String) As DataRow()
        Dim ds As New Grid.test4DataSet
        Dim ad As Object = If(t = "tbl_thu", New Grid.test4DataSetTableAdapters.tbl_thuTableAdapter,
            If(t = "tbl_test", CObj(New Grid.test4DataSetTableAdapters.tbl_testTableAdapter), New Grid.test4DataSetTableAdapters.tbl_test_logTableAdapter))
        ad.Fill(ds.Tables(t))
        Return ds.Tables(t).Select("ma = '" & ma & "'")
    End Function
    Public Sub TypeText(ByVal c As Control, ByVal text As String)
        For Each ch As Char In text
            Key(c, If(ch < "~"c AndAlso Char.IsLetterOrDigit(ch), CType(AscW(Char.ToUpperInvariant(ch)), Keys), Keys.None))
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyPressEventArgs(ch)})
        Next
    End Sub
End Module
