Option Strict Off
Option Explicit On

Namespace Grid
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("erpharmaDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class erpharmaDataSet
    Inherits Global.System.Data.DataSet
    
    Private tabledmkhachhang As dmkhachhangDataTable
    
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
    Public ReadOnly Property dmkhachhang() As dmkhachhangDataTable
        Get
            Return Me.tabledmkhachhang
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As erpharmaDataSet = CType(MyBase.Clone,erpharmaDataSet)
        cln.tabledmkhachhang = CType(cln.Tables("dmkhachhang"),dmkhachhangDataTable)
        If (Not (cln.tabledmkhachhang) Is Nothing) Then
            cln.tabledmkhachhang.InitVars
        End If
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "erpharmaDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/erpharmaDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledmkhachhang = New dmkhachhangDataTable()
        MyBase.Tables.Add(Me.tabledmkhachhang)
    End Sub
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dmkhachhangRowChangeEventHandler(ByVal sender As Object, ByVal e As dmkhachhangRowChangeEvent)
    
    Partial Public Class dmkhachhangDataTable
        
        Private columnma As Global.System.Data.DataColumn
        
        Private columnten As Global.System.Data.DataColumn
        
        Private columnmataikhoan As Global.System.Data.DataColumn
        
        Private columndiachi As Global.System.Data.DataColumn
        
        Private columnmaduong As Global.System.Data.DataColumn
        
        Private columnmaphuong As Global.System.Data.DataColumn
        
        Private columnmaquan As Global.System.Data.DataColumn
        
        Private columnphanloai As Global.System.Data.DataColumn
        
        Private columnloaikh As Global.System.Data.DataColumn
        
        Private columnghichu As Global.System.Data.DataColumn
        
        Private columnmanhomkh As Global.System.Data.DataColumn
        
        Private columnmachinhanh As Global.System.Data.DataColumn
        
        Private columndienthoai As Global.System.Data.DataColumn
        
        Private columnmasothue As Global.System.Data.DataColumn
        
        Private columntentat As Global.System.Data.DataColumn
        
        Private columnmatinh As Global.System.Data.DataColumn
        
        Private columntenkhuynhiemchi As Global.System.Data.DataColumn
        
        Private columndaidien1 As Global.System.Data.DataColumn
        
        Private columnchucvu1 As Global.System.Data.DataColumn
        
        Private columndienthoai1 As Global.System.Data.DataColumn
        
        Private columndaidien2 As Global.System.Data.DataColumn
        
        Private columnchucvu2 As Global.System.Data.DataColumn
        
        Private columndienthoai2 As Global.System.Data.DataColumn
        
        Private columnmaquocgia As Global.System.Data.DataColumn
        
        Private columnmakhuvuc As Global.System.Data.DataColumn
        
        Private columnmakhcaptren As Global.System.Data.DataColumn
        
        Private columnhanmuctindung As Global.System.Data.DataColumn
        
        Private columnhanthanhtoan As Global.System.Data.DataColumn
        
        Private columnloaihinhkd As Global.System.Data.DataColumn
        
        Private columnngayphatsinhgd As Global.System.Data.DataColumn
        
        Private columnngaythanhlap As Global.System.Data.DataColumn
        
        Private columnnganhnghekd As Global.System.Data.DataColumn
        
        Private columnfax As Global.System.Data.DataColumn
        
        Private columnmacu As Global.System.Data.DataColumn
        
        Private columnbanggia As Global.System.Data.DataColumn
        
        Private columnchietkhau As Global.System.Data.DataColumn
        
        Private columngiamgia As Global.System.Data.DataColumn
        
        Private columndiachigiaohang As Global.System.Data.DataColumn
        
        Private columnloaivitri As Global.System.Data.DataColumn
        
        Private columnloaietc As Global.System.Data.DataColumn
        
        Private columnchinhanh As Global.System.Data.DataColumn
        
        Private columntinhtrang As Global.System.Data.DataColumn
        
        Private columnid As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dmkhachhang"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property maColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnten
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property mataikhoanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmataikhoan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property diachiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndiachi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property maduongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmaduong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property maphuongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmaphuong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property maquanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmaquan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property phanloaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnphanloai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property loaikhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnloaikh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ghichuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnghichu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property manhomkhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmanhomkh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property machinhanhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmachinhanh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dienthoaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndienthoai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property masothueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmasothue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tentatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntentat
            End Get
        End Property
        
    End Class
    
    Partial Public Class ketoantienmat_thongtinthueDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class dmkhachhangRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dmkhachhangRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dmkhachhangRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dmkhachhangRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
