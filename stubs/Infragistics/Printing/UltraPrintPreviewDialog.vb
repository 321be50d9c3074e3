' Stand-in for the Infragistics UltraPrintPreviewDialog of the Grid program, written from the program's calls:
' a window holding an UltraPrintPreviewControl of its Document.
Imports System.Drawing.Printing
Namespace Infragistics.Win.Printing
    Public Class UltraPrintPreviewDialog
        Inherits Form

        Private ReadOnly _preview As New UltraPrintPreviewControl With {.Dock = DockStyle.Fill}

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            Controls.Add(_preview)
            Text = "Print Preview"
            Size = New Size(660, 700)
            StartPosition = FormStartPosition.CenterScreen
        End Sub
        Public Property Document As PrintDocument
            Get
                Return _preview.Document
            End Get
            Set(ByVal value As PrintDocument)
                _preview.Document = value
            End Set
        End Property
    End Class
End Namespace
