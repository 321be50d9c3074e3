Namespace Grid
''' <summary>
''' Report viewer of the program; Form19 only declares a field of it.
''' </summary>
Public Class IReportViewer
End Class
End Namespace
