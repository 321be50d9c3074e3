' Stand-in for the Infragistics UltraGridBagLayoutPanel of the Grid program, written from the program's calls: a plain Panel.
Namespace Infragistics.Win.Misc
    Public Class UltraGridBagLayoutPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Property ExpandToFitHeight As Boolean
        Public Property ExpandToFitWidth As Boolean
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
