Namespace Grid
Partial Public Class erpharmaDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dmkhachhangDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property matinhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmatinh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tenkhuynhiemchiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntenkhuynhiemchi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property daidien1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndaidien1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property chucvu1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnchucvu1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dienthoai1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndienthoai1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property daidien2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndaidien2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property chucvu2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnchucvu2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dienthoai2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndienthoai2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property maquocgiaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmaquocgia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property makhuvucColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmakhuvuc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property makhcaptrenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmakhcaptren
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hanmuctindungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhanmuctindung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hanthanhtoanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhanthanhtoan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property loaihinhkdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnloaihinhkd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ngayphatsinhgdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnngayphatsinhgd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ngaythanhlapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnngaythanhlap
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property nganhnghekdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnganhnghekd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property macuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmacu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property banggiaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbanggia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property chietkhauColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchietkhau
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property giamgiaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngiamgia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property diachigiaohangColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndiachigiaohang
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property loaivitriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnloaivitri
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property loaietcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnloaietc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property chinhanhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchinhanh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tinhtrangColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntinhtrang
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dmkhachhangRow
            Get
                Return CType(Me.Rows(index),dmkhachhangRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dmkhachhangRowChanging As dmkhachhangRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dmkhachhangRowChanged As dmkhachhangRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dmkhachhangRowDeleting As dmkhachhangRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dmkhachhangRowDeleted As dmkhachhangRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddmkhachhangRow(ByVal row As dmkhachhangRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddmkhachhangRow(ByVal ma As String, ByVal ten As String, ByVal mataikhoan As String, ByVal diachi As String, ByVal maduong As String, ByVal maphuong As String, ByVal maquan As String, ByVal phanloai As String, ByVal loaikh As String, ByVal ghichu As String, ByVal manhomkh As String, ByVal machinhanh As String, ByVal dienthoai As String, ByVal masothue As String, ByVal tentat As String, ByVal matinh As String, ByVal tenkhuynhiemchi As String, ByVal daidien1 As String, ByVal chucvu1 As String, ByVal dienthoai1 As String, ByVal daidien2 As String, ByVal chucvu2 As String, ByVal dienthoai2 As String, ByVal maquocgia As String, ByVal makhuvuc As String, ByVal makhcaptren As String, ByVal hanmuctindung As Decimal, ByVal hanthanhtoan As Integer, ByVal loaihinhkd As String, ByVal ngayphatsinhgd As Date, ByVal ngaythanhlap As Date, ByVal nganhnghekd As String, ByVal fax As String, ByVal macu As String, ByVal banggia As String, ByVal chietkhau As Decimal, ByVal giamgia As Decimal, ByVal diachigiaohang As String, ByVal loaivitri As String, ByVal loaietc As String, ByVal chinhanh As String, ByVal tinhtrang As String) As dmkhachhangRow
            Dim rowdmkhachhangRow As dmkhachhangRow = CType(Me.NewRow,dmkhachhangRow)
            Dim columnValuesArray() As Object = New Object() {ma, ten, mataikhoan, diachi, maduong, maphuong, maquan, phanloai, loaikh, ghichu, manhomkh, machinhanh, dienthoai, masothue, tentat, matinh, tenkhuynhiemchi, daidien1, chucvu1, dienthoai1, daidien2, chucvu2, dienthoai2, maquocgia, makhuvuc, makhcaptren, hanmuctindung, hanthanhtoan, loaihinhkd, ngayphatsinhgd, ngaythanhlap, nganhnghekd, fax, macu, banggia, chietkhau, giamgia, diachigiaohang, loaivitri, loaietc, chinhanh, tinhtrang, Nothing}
            rowdmkhachhangRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdmkhachhangRow)
            Return rowdmkhachhangRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByid(ByVal id As Decimal) As dmkhachhangRow
            Return CType(Me.Rows.Find(New Object() {id}),dmkhachhangRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dmkhachhangDataTable = CType(MyBase.Clone,dmkhachhangDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dmkhachhangDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnma = MyBase.Columns("ma")
            Me.columnten = MyBase.Columns("ten")
            Me.columnmataikhoan = MyBase.Columns("mataikhoan")
            Me.columndiachi = MyBase.Columns("diachi")
            Me.columnmaduong = MyBase.Columns("maduong")
            Me.columnmaphuong = MyBase.Columns("maphuong")
            Me.columnmaquan = MyBase.Columns("maquan")
            Me.columnphanloai = MyBase.Columns("phanloai")
            Me.columnloaikh = MyBase.Columns("loaikh")
            Me.columnghichu = MyBase.Columns("ghichu")
            Me.columnmanhomkh = MyBase.Columns("manhomkh")
            Me.columnmachinhanh = MyBase.Columns("machinhanh")
            Me.columndienthoai = MyBase.Columns("dienthoai")
            Me.columnmasothue = MyBase.Columns("masothue")
            Me.columntentat = MyBase.Columns("tentat")
            Me.columnmatinh = MyBase.Columns("matinh")
            Me.columntenkhuynhiemchi = MyBase.Columns("tenkhuynhiemchi")
            Me.columndaidien1 = MyBase.Columns("daidien1")
            Me.columnchucvu1 = MyBase.Columns("chucvu1")
            Me.columndienthoai1 = MyBase.Columns("dienthoai1")
            Me.columndaidien2 = MyBase.Columns("daidien2")
            Me.columnchucvu2 = MyBase.Columns("chucvu2")
            Me.columndienthoai2 = MyBase.Columns("dienthoai2")
            Me.columnmaquocgia = MyBase.Columns("maquocgia")
            Me.columnmakhuvuc = MyBase.Columns("makhuvuc")
            Me.columnmakhcaptren = MyBase.Columns("makhcaptren")
            Me.columnhanmuctindung = MyBase.Columns("hanmuctindung")
            Me.columnhanthanhtoan = MyBase.Columns("hanthanhtoan")
            Me.columnloaihinhkd = MyBase.Columns("loaihinhkd")
            Me.columnngayphatsinhgd = MyBase.Columns("ngayphatsinhgd")
            Me.columnngaythanhlap = MyBase.Columns("ngaythanhlap")
            Me.columnnganhnghekd = MyBase.Columns("nganhnghekd")
            Me.columnfax = MyBase.Columns("fax")
            Me.columnmacu = MyBase.Columns("macu")
            Me.columnbanggia = MyBase.Columns("banggia")
            Me.columnchietkhau = MyBase.Columns("chietkhau")
            Me.columngiamgia = MyBase.Columns("giamgia")
            Me.columndiachigiaohang = MyBase.Columns("diachigiaohang")
            Me.columnloaivitri = MyBase.Columns("loaivitri")
            Me.columnloaietc = MyBase.Columns("loaietc")
            Me.columnchinhanh = MyBase.Columns("chinhanh")
            Me.columntinhtrang = MyBase.Columns("tinhtrang")
            Me.columnid = MyBase.Columns("id")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnma = New Global.System.Data.DataColumn("ma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnma)
            Me.columnten = New Global.System.Data.DataColumn("ten", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnten)
            Me.columnmataikhoan = New Global.System.Data.DataColumn("mataikhoan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmataikhoan)
            Me.columndiachi = New Global.System.Data.DataColumn("diachi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndiachi)
            Me.columnmaduong = New Global.System.Data.DataColumn("maduong", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaduong)
            Me.columnmaphuong = New Global.System.Data.DataColumn("maphuong", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaphuong)
            Me.columnmaquan = New Global.System.Data.DataColumn("maquan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaquan)
            Me.columnphanloai = New Global.System.Data.DataColumn("phanloai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnphanloai)
            Me.columnloaikh = New Global.System.Data.DataColumn("loaikh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnloaikh)
            Me.columnghichu = New Global.System.Data.DataColumn("ghichu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnghichu)
            Me.columnmanhomkh = New Global.System.Data.DataColumn("manhomkh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmanhomkh)
            Me.columnmachinhanh = New Global.System.Data.DataColumn("machinhanh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmachinhanh)
            Me.columndienthoai = New Global.System.Data.DataColumn("dienthoai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndienthoai)
            Me.columnmasothue = New Global.System.Data.DataColumn("masothue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmasothue)
            Me.columntentat = New Global.System.Data.DataColumn("tentat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntentat)
            Me.columnmatinh = New Global.System.Data.DataColumn("matinh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmatinh)
            Me.columntenkhuynhiemchi = New Global.System.Data.DataColumn("tenkhuynhiemchi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntenkhuynhiemchi)
            Me.columndaidien1 = New Global.System.Data.DataColumn("daidien1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndaidien1)
            Me.columnchucvu1 = New Global.System.Data.DataColumn("chucvu1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchucvu1)
            Me.columndienthoai1 = New Global.System.Data.DataColumn("dienthoai1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndienthoai1)
            Me.columndaidien2 = New Global.System.Data.DataColumn("daidien2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndaidien2)
            Me.columnchucvu2 = New Global.System.Data.DataColumn("chucvu2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchucvu2)
            Me.columndienthoai2 = New Global.System.Data.DataColumn("dienthoai2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndienthoai2)
            Me.columnmaquocgia = New Global.System.Data.DataColumn("maquocgia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaquocgia)
            Me.columnmakhuvuc = New Global.System.Data.DataColumn("makhuvuc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmakhuvuc)
            Me.columnmakhcaptren = New Global.System.Data.DataColumn("makhcaptren", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmakhcaptren)
            Me.columnhanmuctindung = New Global.System.Data.DataColumn("hanmuctindung", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhanmuctindung)
            Me.columnhanthanhtoan = New Global.System.Data.DataColumn("hanthanhtoan", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhanthanhtoan)
            Me.columnloaihinhkd = New Global.System.Data.DataColumn("loaihinhkd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnloaihinhkd)
            Me.columnngayphatsinhgd = New Global.System.Data.DataColumn("ngayphatsinhgd", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnngayphatsinhgd)
            Me.columnngaythanhlap = New Global.System.Data.DataColumn("ngaythanhlap", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnngaythanhlap)
            Me.columnnganhnghekd = New Global.System.Data.DataColumn("nganhnghekd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnganhnghekd)
            Me.columnfax = New Global.System.Data.DataColumn("fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfax)
            Me.columnmacu = New Global.System.Data.DataColumn("macu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmacu)
            Me.columnbanggia = New Global.System.Data.DataColumn("banggia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbanggia)
            Me.columnchietkhau = New Global.System.Data.DataColumn("chietkhau", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchietkhau)
            Me.columngiamgia = New Global.System.Data.DataColumn("giamgia", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngiamgia)
            Me.columndiachigiaohang = New Global.System.Data.DataColumn("diachigiaohang", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndiachigiaohang)
            Me.columnloaivitri = New Global.System.Data.DataColumn("loaivitri", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnloaivitri)
            Me.columnloaietc = New Global.System.Data.DataColumn("loaietc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnloaietc)
            Me.columnchinhanh = New Global.System.Data.DataColumn("chinhanh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchinhanh)
            Me.columntinhtrang = New Global.System.Data.DataColumn("tinhtrang", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntinhtrang)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnma.AllowDBNull = false
            Me.columnma.MaxLength = 50
            Me.columnten.AllowDBNull = false
            Me.columnten.MaxLength = 500
            Me.columnmataikhoan.MaxLength = 50
            Me.columndiachi.MaxLength = 500
            Me.columnmaduong.MaxLength = 50
            Me.columnmaphuong.MaxLength = 50
            Me.columnmaquan.MaxLength = 50
            Me.columnphanloai.MaxLength = 50
            Me.columnloaikh.MaxLength = 50
            Me.columnghichu.MaxLength = 500
            Me.columnmanhomkh.MaxLength = 50
            Me.columnmachinhanh.MaxLength = 50
            Me.columndienthoai.MaxLength = 500
            Me.columnmasothue.MaxLength = 50
            Me.columntentat.MaxLength = 500
            Me.columnmatinh.MaxLength = 50
            Me.columntenkhuynhiemchi.MaxLength = 500
            Me.columndaidien1.MaxLength = 500
            Me.columnchucvu1.MaxLength = 500
            Me.columndienthoai1.MaxLength = 500
            Me.columndaidien2.MaxLength = 500
            Me.columnchucvu2.MaxLength = 500
            Me.columndienthoai2.MaxLength = 500
            Me.columnmaquocgia.MaxLength = 50
            Me.columnmakhuvuc.MaxLength = 50
            Me.columnmakhcaptren.MaxLength = 50
            Me.columnloaihinhkd.MaxLength = 50
            Me.columnnganhnghekd.MaxLength = 50
            Me.columnfax.MaxLength = 500
            Me.columnmacu.MaxLength = 50
            Me.columnbanggia.MaxLength = 50
            Me.columndiachigiaohang.MaxLength = 500
            Me.columnloaivitri.MaxLength = 50
            Me.columnloaietc.MaxLength = 50
            Me.columnchinhanh.MaxLength = 50
            Me.columntinhtrang.MaxLength = 50
            Me.columnid.AutoIncrement = true
            Me.columnid.AutoIncrementSeed = -1
            Me.columnid.AutoIncrementStep = -1
            Me.columnid.AllowDBNull = false
            Me.columnid.ReadOnly = true
            Me.columnid.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdmkhachhangRow() As dmkhachhangRow
            Return CType(Me.NewRow,dmkhachhangRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dmkhachhangRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dmkhachhangRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dmkhachhangRowChanged(Me, New dmkhachhangRowChangeEvent(CType(e.Row,dmkhachhangRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dmkhachhangRowChanging(Me, New dmkhachhangRowChangeEvent(CType(e.Row,dmkhachhangRow), e.Action))
        End Sub
        
    End Class
    
End Class
End Namespace
