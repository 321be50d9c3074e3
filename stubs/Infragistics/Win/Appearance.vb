' Stand-in for Infragistics.Win.Appearance of the Infragistics controls the program uses, written from the program's calls.
' Display-only: the values are kept and the colours/alignment are applied to the grid's view where it has one.
Namespace Infragistics.Win
    Public Class Appearance
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property BackGradientStyle As GradientStyle
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BorderColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Image As Image
        Public Property ImageHAlign As HAlign
        Public Property TextHAlign As HAlign
        Public Property TextTrimming As TextTrimming
        Public Property ThemedElementAlpha As Alpha
        Public ReadOnly Property FontData As New FontData

        Public Property TextHAlignAsString As String
            Get
                Return TextHAlign.ToString()
            End Get
            Set(ByVal value As String)
                TextHAlign = CType([Enum].Parse(GetType(HAlign), value, True), HAlign)
            End Set
        End Property
    End Class

    Public Class FontData
        Public Property Bold As DefaultableBoolean
    End Class

    ''' <summary>Editor of a cell in edit mode; works on the text box the grid edits the cell with.</summary>
    Public Class EmbeddableEditorBase
        Friend ReadOnly Box As TextBox

        Friend Sub New(ByVal box As TextBox)
            Me.Box = box
        End Sub

        Public ReadOnly Property SupportsSelectableText As Boolean
            Get
                Return True
            End Get
        End Property
        Public Property SelectionStart As Integer
            Get
                Return Box.SelectionStart
            End Get
            Set(ByVal value As Integer)
                Box.SelectionStart = value
            End Set
        End Property
        Public Property SelectionLength As Integer
            Get
                Return Box.SelectionLength
            End Get
            Set(ByVal value As Integer)
                Box.SelectionLength = value
            End Set
        End Property
        Public ReadOnly Property TextLength As Integer
            Get
                Return Box.TextLength
            End Get
        End Property
        Public Property SelectedText As String
            Get
                Return Box.SelectedText
            End Get
            Set(ByVal value As String)
                Box.SelectedText = value
            End Set
        End Property
    End Class

    ''' <summary>Editor of masked cells (none in this stand-in edits with a mask; kept for the program's type test).</summary>
    Public Class EditorWithMask
        Inherits EmbeddableEditorBase
        Friend Sub New(ByVal box As TextBox)
            MyBase.New(box)
        End Sub
    End Class
End Namespace
