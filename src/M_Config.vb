Namespace Grid
Public Module M_Config
    ''' <summary>
    ''' Sets the Vietnamese format (vi-VN, dates as dd/MM/yyyy) on the current thread, so the grids
    ''' show and read dates and numbers the Vietnamese way.
    ''' </summary>
    Public Sub setDinhDangVietNam()
        Dim ci As New Globalization.CultureInfo("vi-VN")
        ci.DateTimeFormat.DateSeparator = "/"
        ci.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        Threading.Thread.CurrentThread.CurrentCulture = ci
    End Sub
End Module
End Namespace
