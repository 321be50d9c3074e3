Namespace Grid
Module M_GlobalVariable
    ''' <summary>
    ''' Caption of the program's message boxes.
    ''' </summary>
    Public m_sTieuDe As String = "Thông báo"
End Module
End Namespace
