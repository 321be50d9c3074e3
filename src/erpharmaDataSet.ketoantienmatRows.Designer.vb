Namespace Grid
Partial Public Class erpharmaDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ketoantienmat_thongtinchinhRow
        Inherits Global.System.Data.DataRow
        
        Private tableketoantienmat_thongtinchinh As ketoantienmat_thongtinchinhDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nguyente() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinchinh.nguyenteColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nguyente' in table 'ketoantienmat_thongtinchinh' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinchinh.nguyenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tienvnd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinchinh.tienvndColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tienvnd' in table 'ketoantienmat_thongtinchinh' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinchinh.tienvndColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property diengiai() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinchinh.diengiaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'diengiai' in table 'ketoantienmat_thongtinchinh' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinchinh.diengiaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property donvi() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinchinh.donviColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'donvi' in table 'ketoantienmat_thongtinchinh' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinchinh.donviColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property diachi() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinchinh.diachiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'diachi' in table 'ketoantienmat_thongtinchinh' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinchinh.diachiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property masothue() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinchinh.masothueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'masothue' in table 'ketoantienmat_thongtinchinh' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinchinh.masothueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sohoadon() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinchinh.sohoadonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sohoadon' in table 'ketoantienmat_thongtinchinh' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinchinh.sohoadonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ngay() As Date
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinchinh.ngayColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ngay' in table 'ketoantienmat_thongtinchinh' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinchinh.ngayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property khoanmuc() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinchinh.khoanmucColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'khoanmuc' in table 'ketoantienmat_thongtinchinh' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinchinh.khoanmucColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property phongban() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinchinh.phongbanColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'phongban' in table 'ketoantienmat_thongtinchinh' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinchinh.phongbanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hangmuc() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinchinh.hangmucColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hangmuc' in table 'ketoantienmat_thongtinchinh' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinchinh.hangmucColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hopdong() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinchinh.hopdongColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hopdong' in table 'ketoantienmat_thongtinchinh' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinchinh.hopdongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nguonvon() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinchinh.nguonvonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nguonvon' in table 'ketoantienmat_thongtinchinh' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinchinh.nguonvonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As Decimal
            Get
                Return CType(Me(Me.tableketoantienmat_thongtinchinh.idColumn),Decimal)
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinchinh.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ketoantienmatRow() As ketoantienmatRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_ketoantienmat_thongtinchinh_ketoantienmat")),ketoantienmatRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_ketoantienmat_thongtinchinh_ketoantienmat"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstaikhoannoNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.taikhoannoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettaikhoannoNull()
            Me(Me.tableketoantienmat_thongtinchinh.taikhoannoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstaikhoancoNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.taikhoancoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettaikhoancoNull()
            Me(Me.tableketoantienmat_thongtinchinh.taikhoancoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsnguyenteNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.nguyenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetnguyenteNull()
            Me(Me.tableketoantienmat_thongtinchinh.nguyenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstienvndNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.tienvndColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettienvndNull()
            Me(Me.tableketoantienmat_thongtinchinh.tienvndColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdiengiaiNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.diengiaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdiengiaiNull()
            Me(Me.tableketoantienmat_thongtinchinh.diengiaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdonviNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.donviColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdonviNull()
            Me(Me.tableketoantienmat_thongtinchinh.donviColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdiachiNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.diachiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdiachiNull()
            Me(Me.tableketoantienmat_thongtinchinh.diachiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmasothueNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.masothueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmasothueNull()
            Me(Me.tableketoantienmat_thongtinchinh.masothueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IssohoadonNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.sohoadonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetsohoadonNull()
            Me(Me.tableketoantienmat_thongtinchinh.sohoadonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsngayNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.ngayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetngayNull()
            Me(Me.tableketoantienmat_thongtinchinh.ngayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IskhoanmucNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.khoanmucColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetkhoanmucNull()
            Me(Me.tableketoantienmat_thongtinchinh.khoanmucColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsphongbanNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.phongbanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetphongbanNull()
            Me(Me.tableketoantienmat_thongtinchinh.phongbanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IshangmucNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.hangmucColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SethangmucNull()
            Me(Me.tableketoantienmat_thongtinchinh.hangmucColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IshopdongNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.hopdongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SethopdongNull()
            Me(Me.tableketoantienmat_thongtinchinh.hopdongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsnguonvonNull() As Boolean
            Return Me.IsNull(Me.tableketoantienmat_thongtinchinh.nguonvonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetnguonvonNull()
            Me(Me.tableketoantienmat_thongtinchinh.nguonvonColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ketoantienmat_thongtinthueRow
        Inherits Global.System.Data.DataRow
        
        Private tableketoantienmat_thongtinthue As ketoantienmat_thongtinthueDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableketoantienmat_thongtinthue = CType(Me.Table,ketoantienmat_thongtinthueDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ma() As String
            Get
                Return CType(Me(Me.tableketoantienmat_thongtinthue.maColumn),String)
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinthue.maColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sohoadon() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinthue.sohoadonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sohoadon' in table 'ketoantienmat_thongtinthue' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinthue.sohoadonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property soserie() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinthue.soserieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'soserie' in table 'ketoantienmat_thongtinthue' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinthue.soserieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property loaihoadon() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinthue.loaihoadonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'loaihoadon' in table 'ketoantienmat_thongtinthue' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinthue.loaihoadonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ngayhoadon() As Date
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinthue.ngayhoadonColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ngayhoadon' in table 'ketoantienmat_thongtinthue' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinthue.ngayhoadonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tenhang() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinthue.tenhangColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tenhang' in table 'ketoantienmat_thongtinthue' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinthue.tenhangColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property donvi() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinthue.donviColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'donvi' in table 'ketoantienmat_thongtinthue' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinthue.donviColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property diachi() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinthue.diachiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'diachi' in table 'ketoantienmat_thongtinthue' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinthue.diachiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property masothue() As String
            Get
                Try 
                    Return CType(Me(Me.tableketoantienmat_thongtinthue.masothueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'masothue' in table 'ketoantienmat_thongtinthue' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableketoantienmat_thongtinthue.masothueColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
