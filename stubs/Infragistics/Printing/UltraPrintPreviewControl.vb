' Stand-in for the Infragistics UltraPrintPreviewControl of the Grid program, written from the program's calls:
' a scrolling panel showing the pages of its Document (an UltraGridPrintDocument) one under the other.
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinGrid
Namespace Infragistics.Win.Printing
    Public Class UltraPrintPreviewControl
        Inherits Panel
        Implements ISupportInitialize

        Private _document As PrintDocument

        Public Sub New()
            AutoScroll = True
            BackColor = SystemColors.ControlDark
        End Sub
        Public Property Document As PrintDocument
            Get
                Return _document
            End Get
            Set(ByVal value As PrintDocument)
                _document = value
                If IsHandleCreated Then ShowPages()
            End Set
        End Property
        Public Property BackColorInternal As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                BackColor = value
            End Set
        End Property

        ' Pages are drawn once the form is up, after its Load has handed the document its grid.
        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            BeginInvoke(New MethodInvoker(AddressOf ShowPages))
        End Sub
        Private Sub ShowPages()
            For Each pb As PictureBox In Controls.OfType(Of PictureBox).ToList()
                pb.Image.Dispose()
                pb.Dispose()
            Next
            Dim doc As UltraGridPrintDocument = TryCast(_document, UltraGridPrintDocument)
            If doc Is Nothing Then Return
            Dim y As Integer = 10
            For Each page As Image In doc.PreviewPages()
                Dim pb As New PictureBox With {.Image = page, .SizeMode = PictureBoxSizeMode.Zoom, .BackColor = Color.White,
                                               .Bounds = New Rectangle(10, y + AutoScrollPosition.Y, 600, page.Height * 600 \ page.Width)}
                Controls.Add(pb)
                y += pb.Height + 10
            Next
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
