''' <summary>
''' Answers the message boxes a job raises while it is alive: each one shown is recorded (its text) and closed with the
''' given answer, so the code's own MessageBox.Show calls stay as they are.
''' </summary>
Public Class MessageBoxAnswer
    Implements IDisposable
    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly answer As DialogResult
    Private WithEvents timer As New Timer With {.Interval = 50}
    Public Sub New(Optional ByVal answer As DialogResult = DialogResult.Yes)
        Me.answer = answer
        timer.Start()
    End Sub
    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                f.DialogResult = answer
            End If
        Next
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
