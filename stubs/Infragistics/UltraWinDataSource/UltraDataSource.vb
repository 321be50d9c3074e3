' Stand-in for the Infragistics UltraDataSource of the Grid program, written from the program's calls:
' the columns added to its band make the columns of an empty DataTable, whose view is the bindable list.
Namespace Infragistics.Win.UltraWinDataSource
    Public Class UltraDataSource
        Inherits Component
        Implements ISupportInitialize, IListSource

        Private ReadOnly table As New DataTable("Band 0")
        Private ReadOnly bandValue As New UltraDataBand(table)

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
        Public ReadOnly Property Band As UltraDataBand
            Get
                Return bandValue
            End Get
        End Property
        Public Function GetList() As IList Implements IListSource.GetList
            Return table.DefaultView
        End Function
        Public ReadOnly Property ContainsListCollection As Boolean Implements IListSource.ContainsListCollection
            Get
                Return False
            End Get
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UltraDataBand
        Private ReadOnly columnsValue As UltraDataColumnsCollection
        Friend Sub New(ByVal table As DataTable)
            columnsValue = New UltraDataColumnsCollection(table)
        End Sub
        Public ReadOnly Property Columns As UltraDataColumnsCollection
            Get
                Return columnsValue
            End Get
        End Property
    End Class

    Public Class UltraDataColumnsCollection
        Private ReadOnly table As DataTable
        Friend Sub New(ByVal table As DataTable)
            Me.table = table
        End Sub
        ''' <summary>
        ''' Only each column's Key is read, and every column becomes a String column; this stub's
        ''' UltraDataColumn has no DataType, unlike the Infragistics one, whose DataType sets the
        ''' type of its values.
        ''' </summary>
        Public Sub AddRange(ByVal columns As Object())
            For Each c As UltraDataColumn In columns
                table.Columns.Add(c.Key, GetType(String))
            Next
        End Sub
    End Class

    Public Class UltraDataColumn
        Friend ReadOnly Property Key As String
        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub
    End Class
End Namespace
