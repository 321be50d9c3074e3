' Stand-in for the Infragistics.Win enums the program uses, written from the program's calls.
Namespace Infragistics.Win
    ''' <summary>
    ''' Each enum that has a Default member has it at 0; SpecialKeys are flags, with All = Shift Or
    ''' Ctrl Or Alt.
    ''' </summary>
    Public Enum DefaultableBoolean
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum
    Public Enum HAlign
        [Default] = 0
        Left
        Center
        Right
    End Enum
    Public Enum GradientStyle
        [Default] = 0
        None
        Vertical
        Horizontal
        BackwardDiagonal
    End Enum
    Public Enum GradientAlignment
        [Default] = 0
        Element
    End Enum
    Public Enum Alpha
        [Default] = 0
        Transparent
    End Enum
    Public Enum UIElementBorderStyle
        [Default] = 0
        None
        Solid
        Dotted
    End Enum
    Public Enum TextTrimming
        [Default] = 0
        EllipsisCharacter
    End Enum
    Public Enum HeaderStyle
        [Default] = 0
        WindowsXPCommand
    End Enum
    Public Enum AutoCompleteMode
        [Default] = 0
        None = 1
        Append = 2
    End Enum
    Public Enum ShowInkButton
        [Default] = 0
        Never = 1
        Always = 2
    End Enum
    <Flags()> Public Enum SpecialKeys
        None = 0
        Shift = 1
        Ctrl = 2
        Alt = 4
        All = 7
    End Enum
End Namespace
