' Stand-in for the Infragistics UltraSpellChecker of the Grid program, written from the program's calls: it only keeps its ContainingControl.
Namespace Infragistics.Win.UltraWinSpellChecker
    Public Class UltraSpellChecker
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
        Public Property ContainingControl As Control
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
