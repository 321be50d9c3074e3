Namespace Grid.erpharmaDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class dmkhachhangTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "dmkhachhang"
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[dmkhachhang] WHERE (([id] = @Original_id))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[dmkhachhang] ([ma], [ten], [mataikhoan], [diachi], [maduong], [maphuong], [maquan], [phanloai], [loaikh], [ghichu], [manhomkh], [machinhanh], [dienthoai], [masothue], [tentat], [matinh], [tenkhuynhiemchi], [daidien1], [chucvu1], [dienthoai1], [daidien2], [chucvu2], [dienthoai2], [maquocgia], [makhuvuc], [makhcaptren], [hanmuctindung], [hanthanhtoan], [loaihinhkd], [ngayphatsinhgd], [ngaythanhlap], [nganhnghekd], [fax], [macu], [banggia], [chietkhau], [giamgia], [diachigiaohang], [loaivitri], [loaietc], [chinhanh], [tinhtrang]) VALUES (@ma, @ten, @mataikhoan, @diachi, @maduong, @maphuong, @maquan, @phanloai, @loaikh, @ghichu, @manhomkh, @machinhanh, @dienthoai, @masothue, @tentat, @matinh, @tenkhuynhiemchi, @daidien1, @chucvu1, @dienthoai1, @daidien2, @chucvu2, @dienthoai2, @maquocgia, @makhuvuc, @makhcaptren, @hanmuctindung, @hanthanhtoan, @loaihinhkd, @ngayphatsinhgd, @ngaythanhlap, @nganhnghekd, @fax, @macu, @banggia, @chietkhau, @giamgia, @diachigiaohang, @loaivitri, @loaietc, @chinhanh, @tinhtrang);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ma, ten, mataikhoan, diachi, maduong, maphuong, maquan, phanloai, loaikh, ghichu, manhomkh, machinhanh, dienthoai, masothue, tentat, matinh, tenkhuynhiemchi, daidien1, chucvu1, dienthoai1, daidien2, chucvu2, dienthoai2, maquocgia, makhuvuc, makhcaptren, hanmuctindung, hanthanhtoan, loaihinhkd, ngayphatsinhgd, ngaythanhlap, nganhnghekd, fax, macu, banggia, chietkhau, giamgia, diachigiaohang, loaivitri, loaietc, chinhanh, tinhtrang, id FROM dmkhachhang WHERE (id = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[dmkhachhang] SET [ma] = @ma, [ten] = @ten, [mataikhoan] = @mataikhoan, [diachi] = @diachi, [maduong] = @maduong, [maphuong] = @maphuong, [maquan] = @maquan, [phanloai] = @phanloai, [loaikh] = @loaikh, [ghichu] = @ghichu, [manhomkh] = @manhomkh, [machinhanh] = @machinhanh, [dienthoai] = @dienthoai, [masothue] = @masothue, [tentat] = @tentat, [matinh] = @matinh, [tenkhuynhiemchi] = @tenkhuynhiemchi, [daidien1] = @daidien1, [chucvu1] = @chucvu1, [dienthoai1] = @dienthoai1, [daidien2] = @daidien2, [chucvu2] = @chucvu2, [dienthoai2] = @dienthoai2, [maquocgia] = @maquocgia, [makhuvuc] = @makhuvuc, [makhcaptren] = @makhcaptren, [hanmuctindung] = @hanmuctindung, [hanthanhtoan] = @hanthanhtoan, [loaihinhkd] = @loaihinhkd, [ngayphatsinhgd] = @ngayphatsinhgd, [ngaythanhlap] = @ngaythanhlap, [nganhnghekd] = @nganhnghekd, [fax] = @fax, [macu] = @macu, [banggia] = @banggia, [chietkhau] = @chietkhau, [giamgia] = @giamgia, [diachigiaohang] = @diachigiaohang, [loaivitri] = @loaivitri, [loaietc] = @loaietc, [chinhanh] = @chinhanh, [tinhtrang] = @tinhtrang WHERE (([id] = @Original_id));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ma, ten, mataikhoan, diachi, maduong, maphuong, maquan, phanloai, loaikh, ghichu, manhomkh, machinhanh, dienthoai, masothue, tentat, matinh, tenkhuynhiemchi, daidien1, chucvu1, dienthoai1, daidien2, chucvu2, dienthoai2, maquocgia, makhuvuc, makhcaptren, hanmuctindung, hanthanhtoan, loaihinhkd, ngayphatsinhgd, ngaythanhlap, nganhnghekd, fax, macu, banggia, chietkhau, giamgia, diachigiaohang, loaivitri, loaietc, chinhanh, tinhtrang, id FROM dmkhachhang WHERE (id = @id)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Dim sqlTypes As Global.System.Collections.Generic.Dictionary(Of Global.System.Type, Global.System.Data.SqlDbType) = New Global.System.Collections.Generic.Dictionary(Of Global.System.Type, Global.System.Data.SqlDbType)()
            sqlTypes.Add(GetType(String), Global.System.Data.SqlDbType.NVarChar)
            sqlTypes.Add(GetType(Decimal), Global.System.Data.SqlDbType.[Decimal])
            sqlTypes.Add(GetType(Integer), Global.System.Data.SqlDbType.Int)
            sqlTypes.Add(GetType(Date), Global.System.Data.SqlDbType.DateTime)
            For Each column As Global.System.Data.DataColumn In New Global.Grid.erpharmaDataSet.dmkhachhangDataTable().Columns
                tableMapping.ColumnMappings.Add(column.ColumnName, column.ColumnName)
                If (column.ColumnName <> "id") Then
                    Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@" & column.ColumnName, sqlTypes(column.DataType), 0, Global.System.Data.ParameterDirection.Input, 0, 0, column.ColumnName, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
                    Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@" & column.ColumnName, sqlTypes(column.DataType), 0, Global.System.Data.ParameterDirection.Input, 0, 0, column.ColumnName, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
                End If
            Next
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_id", Global.System.Data.SqlDbType.[Decimal], 0, Global.System.Data.ParameterDirection.Input, 18, 0, "id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_id", Global.System.Data.SqlDbType.[Decimal], 0, Global.System.Data.ParameterDirection.Input, 18, 0, "id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@id", Global.System.Data.SqlDbType.[Decimal], 9, Global.System.Data.ParameterDirection.Input, 18, 0, "id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.My.MySettings.Default.erpharmaConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ma, ten, mataikhoan, diachi, maduong, maphuong, maquan, phanloai, loaikh, ghichu, manhomkh, machinhanh, dienthoai, masothue, tentat, matinh, tenkhuynhiemchi, daidien1, chucvu1, dienthoai1, daidien2, chucvu2, dienthoai2, maquocgia, makhuvuc, makhcaptren, hanmuctindung, hanthanhtoan, loaihinhkd, ngayphatsinhgd, ngaythanhlap, nganhnghekd, fax, macu, banggia, chietkhau, giamgia, diachigiaohang, loaivitri, loaietc, chinhanh, tinhtrang, id FROM dbo.dmkhachhang"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As erpharmaDataSet.dmkhachhangDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As erpharmaDataSet.dmkhachhangDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As erpharmaDataSet) As Integer
            Return Me.Adapter.Update(dataSet, "dmkhachhang")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
    End Class
    
End Namespace
