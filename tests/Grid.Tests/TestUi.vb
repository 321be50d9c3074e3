Imports System.Reflection
''' <summary>
''' Drives the program as a person would: opens a form as the start does, finds its controls, presses keys and types
''' through a control's own OnKeyDown/OnKeyPress, as a keyboard's do.
''' </summary>
Public Module TestUi
    Public Function MoForm(ByVal ten As String) As Form
        Dim f As Form = CType(Activator.CreateInstance(GetType(Grid.Program).Assembly.GetType("Grid." & ten, True, True)), Form)
        f.Show()
        Application.DoEvents()
        Return f
    End Function
    Public Function Find(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function
    Public Sub Key(ByVal c As Control, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub
    Public Sub TypeText(ByVal c As Control, ByVal text As String)
        For Each ch As Char In text
            Key(c, If(ch < "~"c AndAlso Char.IsLetterOrDigit(ch), CType(AscW(Char.ToUpperInvariant(ch)), Keys), Keys.None))
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyPressEventArgs(ch)})
        Next
    End Sub
End Module
