Namespace Grid
    ''' <summary>
    ''' Start of the program: opens the form named by the first argument (Form2 … Form25), Form3 when none is given.
    ''' </summary>
    Module Program
        Sub Main(ByVal args As String())
            Application.EnableVisualStyles()
            Dim tenForm As String = If(args.Length > 0, args(0), "Form3")
            Application.Run(CType(Activator.CreateInstance(Type.GetType("Grid." & tenForm, True, True)), Form))
        End Sub
    End Module
End Namespace
