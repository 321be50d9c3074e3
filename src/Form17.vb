' Declares a Grid form that inherits all of Form14 and adds no members.
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinEditors
Imports System.Windows.Forms
Namespace Grid
Public Class Form17
    Inherits Grid.Form14
End Class
End Namespace
