Namespace Grid
Public Class IUltraComBoEditor
    Inherits Infragistics.Win.UltraWinEditors.UltraComboEditor
    Private utg As Infragistics.Win.UltraWinGrid.UltraGrid
    Private DropDownEditorButton1 As New Infragistics.Win.UltraWinEditors.DropDownEditorButton
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The grid becomes the drop-down content, shown behind a left button with an add icon.
    ''' </summary>
    Public Sub setThemUltraGrid(ByVal utg As Infragistics.Win.UltraWinGrid.UltraGrid)
        Me.utg = utg
        'them viec tu Dong
        Dim appear = New Infragistics.Win.Appearance
        appear.Image = My.Resources.add_16
        appear.ImageHAlign = Infragistics.Win.HAlign.Left
        'change editor button's appearance to change its dropdown arrow
        DropDownEditorButton1.Appearance = appear

        DropDownEditorButton1.Control = utg

        'choose which dropdown size alignment option you'd like.
        DropDownEditorButton1.PreferredDropDownSize = New Size(0, 0)

        'Add the button to the editor.
        ButtonsLeft.Add(DropDownEditorButton1)
        Me.Text = ""
    End Sub
End Class

End Namespace
