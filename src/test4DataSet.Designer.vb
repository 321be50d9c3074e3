Option Strict Off
Option Explicit On

Namespace Grid
    '''<summary>
    '''Represents a strongly typed in-memory cache of data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.Xml.Serialization.XmlRootAttribute("test4DataSet"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
    Partial Public Class test4DataSet
        Inherits Global.System.Data.DataSet
        
        Private tabletbl_test As tbl_testDataTable
        
        Private tabletbl_thu As tbl_thuDataTable
        
        Private tabletbl_test_log As tbl_test_logDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.ComponentModel.Browsable(false),  _
         Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
        Public ReadOnly Property tbl_test() As tbl_testDataTable
            Get
                Return Me.tabletbl_test
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false),  _
         Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
        Public ReadOnly Property tbl_thu() As tbl_thuDataTable
            Get
                Return Me.tabletbl_thu
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false),  _
         Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
        Public ReadOnly Property tbl_test_log() As tbl_test_logDataTable
            Get
                Return Me.tabletbl_test_log
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataSet
            Dim cln As test4DataSet = CType(MyBase.Clone,test4DataSet)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.tabletbl_test = CType(MyBase.Tables("tbl_test"),tbl_testDataTable)
            Me.tabletbl_thu = CType(MyBase.Tables("tbl_thu"),tbl_thuDataTable)
            Me.tabletbl_test_log = CType(MyBase.Tables("tbl_test_log"),tbl_test_logDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.DataSetName = "test4DataSet"
            Me.Prefix = ""
            Me.Namespace = "http://tempuri.org/test4DataSet.xsd"
            Me.EnforceConstraints = true
            Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
            Me.tabletbl_test = New tbl_testDataTable()
            MyBase.Tables.Add(Me.tabletbl_test)
            Me.tabletbl_thu = New tbl_thuDataTable()
            MyBase.Tables.Add(Me.tabletbl_thu)
            Me.tabletbl_test_log = New tbl_test_logDataTable()
            MyBase.Tables.Add(Me.tabletbl_test_log)
        End Sub
        
        '''<summary>
        '''Adds a column to the table; id columns become the read-only auto-increment primary key.
        '''</summary>
        Private Shared Function AddColumn(ByVal table As Global.System.Data.DataTable, ByVal name As String, ByVal type As Global.System.Type, ByVal allowDBNull As Boolean) As Global.System.Data.DataColumn
            Dim column As Global.System.Data.DataColumn = New Global.System.Data.DataColumn(name, type, Nothing, Global.System.Data.MappingType.Element)
            table.Columns.Add(column)
            column.AllowDBNull = allowDBNull
            If (name = "id") Then
                table.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {column}, true))
                column.AutoIncrement = true
                column.AutoIncrementSeed = -1
                column.AutoIncrementStep = -1
                column.ReadOnly = true
            End If
            Return column
        End Function
        
        '''<summary>
        '''Represents the strongly named DataTable class.
        '''</summary>
        Partial Public Class tbl_testDataTable
            Inherits Global.System.Data.DataTable
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New()
                MyBase.New
                Me.TableName = "tbl_test"
                Me.BeginInit
                AddColumn(Me, "ma", GetType(String), false)
                AddColumn(Me, "ten", GetType(String), false)
                AddColumn(Me, "ngay", GetType(Date), false)
                AddColumn(Me, "ghichu", GetType(String), true)
                AddColumn(Me, "id", GetType(Decimal), false)
                Me.EndInit
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New tbl_testDataTable()
            End Function
        End Class
        
        '''<summary>
        '''Represents the strongly named DataTable class.
        '''</summary>
        Partial Public Class tbl_thuDataTable
            Inherits Global.System.Data.DataTable
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New()
                MyBase.New
                Me.TableName = "tbl_thu"
                Me.BeginInit
                AddColumn(Me, "ma", GetType(String), false)
                AddColumn(Me, "ten", GetType(String), false)
                AddColumn(Me, "ghichu", GetType(String), true)
                AddColumn(Me, "id", GetType(Decimal), false)
                Me.EndInit
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New tbl_thuDataTable()
            End Function
        End Class
        
        '''<summary>
        '''Represents the strongly named DataTable class.
        '''</summary>
        Partial Public Class tbl_test_logDataTable
            Inherits Global.System.Data.DataTable
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New()
                MyBase.New
                Me.TableName = "tbl_test_log"
                Me.BeginInit
                AddColumn(Me, "ma", GetType(String), false)
                AddColumn(Me, "ten", GetType(String), false)
                AddColumn(Me, "ngay", GetType(Date), false)
                AddColumn(Me, "ghichu", GetType(String), true)
                AddColumn(Me, "id", GetType(Decimal), false)
                AddColumn(Me, "nguoidung", GetType(String), true)
                AddColumn(Me, "thaotac", GetType(String), true)
                AddColumn(Me, "thoigian", GetType(Date), true)
                AddColumn(Me, "chinhanh", GetType(String), true)
                Me.EndInit
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New tbl_test_logDataTable()
            End Function
        End Class
    End Class
End Namespace
