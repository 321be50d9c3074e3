' Stand-in for Infragistics.Shared.ResourceCustomizer of the Infragistics controls the program uses, written from the program's calls.
Namespace Infragistics.Shared
    Public Class ResourceCustomizer
        Private ReadOnly strings As New Dictionary(Of String, String)(StringComparer.Ordinal)

        Public Sub SetCustomizedString(ByVal key As String, ByVal value As String)
            SyncLock strings
                strings(key) = value
            End SyncLock
        End Sub

        ''' <summary>The customized string of key, or fallback when none was set.</summary>
        Friend Function GetString(ByVal key As String, ByVal fallback As String) As String
            SyncLock strings
                Dim s As String = Nothing
                If strings.TryGetValue(key, s) Then Return s
            End SyncLock
            Return fallback
        End Function
    End Class
End Namespace
