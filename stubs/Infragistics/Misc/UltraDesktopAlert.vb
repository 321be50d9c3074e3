' Stand-in for the Infragistics UltraDesktopAlert of the Grid program, written from the program's calls: a component the program only creates.
Namespace Infragistics.Win.Misc
    Public Class UltraDesktopAlert
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
