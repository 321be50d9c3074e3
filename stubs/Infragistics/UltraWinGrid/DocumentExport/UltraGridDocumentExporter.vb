' Stand-in for the Infragistics UltraGridDocumentExporter of the Grid program, written from the program's calls: a component the program only creates.
Namespace Infragistics.Win.UltraWinGrid.DocumentExport
    Public Class UltraGridDocumentExporter
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace
