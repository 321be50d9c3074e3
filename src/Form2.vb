' Form2 handles its base class's Load event with an empty handler, so loading runs no code of its
' own.
Namespace Grid
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
