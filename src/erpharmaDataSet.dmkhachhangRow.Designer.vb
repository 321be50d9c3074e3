Option Strict Off
Option Explicit On

Namespace Grid
Partial Public Class erpharmaDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ketoantienmat_thongtinthueDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As erpharmaDataSet = New erpharmaDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ketoantienmat_thongtinthueDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dmkhachhangRow
        Inherits Global.System.Data.DataRow
        
        Private tabledmkhachhang As dmkhachhangDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledmkhachhang = CType(Me.Table,dmkhachhangDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ma() As String
            Get
                Return CType(Me(Me.tabledmkhachhang.maColumn),String)
            End Get
            Set
                Me(Me.tabledmkhachhang.maColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ten() As String
            Get
                Return CType(Me(Me.tabledmkhachhang.tenColumn),String)
            End Get
            Set
                Me(Me.tabledmkhachhang.tenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mataikhoan() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.mataikhoanColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mataikhoan' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.mataikhoanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property diachi() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.diachiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'diachi' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.diachiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property maduong() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.maduongColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maduong' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.maduongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property maphuong() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.maphuongColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maphuong' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.maphuongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property maquan() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.maquanColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maquan' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.maquanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property phanloai() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.phanloaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'phanloai' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.phanloaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property loaikh() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.loaikhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'loaikh' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.loaikhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ghichu() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.ghichuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ghichu' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.ghichuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property manhomkh() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.manhomkhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'manhomkh' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.manhomkhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property machinhanh() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.machinhanhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'machinhanh' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.machinhanhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dienthoai() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.dienthoaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dienthoai' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.dienthoaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property masothue() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.masothueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'masothue' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.masothueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tentat() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.tentatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tentat' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.tentatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property matinh() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.matinhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'matinh' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.matinhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tenkhuynhiemchi() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.tenkhuynhiemchiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tenkhuynhiemchi' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.tenkhuynhiemchiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property daidien1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.daidien1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'daidien1' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.daidien1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property chucvu1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.chucvu1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chucvu1' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.chucvu1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dienthoai1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.dienthoai1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dienthoai1' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.dienthoai1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property daidien2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.daidien2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'daidien2' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.daidien2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property chucvu2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.chucvu2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chucvu2' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.chucvu2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dienthoai2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.dienthoai2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dienthoai2' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.dienthoai2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property maquocgia() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.maquocgiaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maquocgia' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.maquocgiaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property makhuvuc() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.makhuvucColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'makhuvuc' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.makhuvucColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property makhcaptren() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.makhcaptrenColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'makhcaptren' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.makhcaptrenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hanmuctindung() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.hanmuctindungColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hanmuctindung' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.hanmuctindungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hanthanhtoan() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.hanthanhtoanColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hanthanhtoan' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.hanthanhtoanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property loaihinhkd() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.loaihinhkdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'loaihinhkd' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.loaihinhkdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ngayphatsinhgd() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.ngayphatsinhgdColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ngayphatsinhgd' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.ngayphatsinhgdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ngaythanhlap() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.ngaythanhlapColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ngaythanhlap' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.ngaythanhlapColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nganhnghekd() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.nganhnghekdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nganhnghekd' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.nganhnghekdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property fax() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fax' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property macu() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.macuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'macu' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.macuColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
