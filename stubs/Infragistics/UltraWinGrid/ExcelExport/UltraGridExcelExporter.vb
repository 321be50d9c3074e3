' Stand-in for the Infragistics UltraGridExcelExporter of the Grid program, written from the program's calls: a component the program only creates.
Namespace Infragistics.Win.UltraWinGrid.ExcelExport
    Public Class UltraGridExcelExporter
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace
