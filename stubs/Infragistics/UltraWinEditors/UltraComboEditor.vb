' Stand-in for the Infragistics UltraComboEditor and DropDownEditorButton of the Grid program, written from the program's calls:
' a list editor (a ComboBox over DataSource) with editor buttons on its left; a DropDownEditorButton drops down its Control.
Namespace Infragistics.Win.UltraWinEditors
    Public Class UltraComboEditor
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly list As New ComboBox With {.Dock = DockStyle.Fill}
        Private ReadOnly buttonsLeftValue As New EditorButtonsCollection(Me)

        Public Sub New()
            Controls.Add(list)
            Size = New Size(144, 21)
        End Sub
        ''' <summary>
        ''' Only left-side buttons exist here, each shown as a plain Button docked left inside the
        ''' control; the Infragistics editor also has ButtonsRight.
        ''' </summary>
        Public ReadOnly Property ButtonsLeft As EditorButtonsCollection
            Get
                Return buttonsLeftValue
            End Get
        End Property
        Public Property DataSource As Object
            Get
                Return list.DataSource
            End Get
            Set(ByVal value As Object)
                list.DataSource = value
            End Set
        End Property
        Public Property DisplayMember As String
            Get
                Return list.DisplayMember
            End Get
            Set(ByVal value As String)
                list.DisplayMember = value
            End Set
        End Property
        Public Property ValueMember As String
            Get
                Return list.ValueMember
            End Get
            Set(ByVal value As String)
                list.ValueMember = value
            End Set
        End Property
        ''' <summary>
        ''' Only stored: nothing here reads it, so no ink button ever appears, unlike the
        ''' Infragistics editor, which can show one.
        ''' </summary>
        Public Property ShowInkButton As ShowInkButton
        Public Overrides Property Text As String
            Get
                If list Is Nothing Then Return MyBase.Text
                Return list.Text
            End Get
            Set(ByVal value As String)
                If list Is Nothing Then MyBase.Text = value Else list.Text = value
            End Set
        End Property
        ''' <summary>
        ''' Closes only the drop-downs of ButtonsLeft, since this stub has no other button
        ''' collection.
        ''' </summary>
        Public Sub CloseEditorButtonDropDowns()
            For Each b As DropDownEditorButton In buttonsLeftValue
                b.CloseUp()
            Next
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class EditorButtonsCollection
        Implements IEnumerable

        Private ReadOnly owner As UltraComboEditor
        Private ReadOnly items As New List(Of DropDownEditorButton)
        Friend Sub New(ByVal owner As UltraComboEditor)
            Me.owner = owner
        End Sub
        Public Sub Add(ByVal button As DropDownEditorButton)
            items.Add(button)
            Dim b As New Button With {.Dock = DockStyle.Left, .Width = 21, .Text = "..."}
            If button.Appearance IsNot Nothing AndAlso button.Appearance.Image IsNot Nothing Then
                b.Text = ""
                b.Image = button.Appearance.Image
            End If
            AddHandler b.Click, Sub() button.Toggle(owner)
            owner.Controls.Add(b)
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Public Class DropDownEditorButton
        Private popup As Form
        Private home As System.Windows.Forms.Control
        Private homeIndex As Integer
        Private homeBounds As Rectangle
        Private homeVisible As Boolean

        Public Property Appearance As Appearance
        Public Property Control As System.Windows.Forms.Control
        Public Property PreferredDropDownSize As Size

        ' Moves Control into a borderless window under the editor; a second click closes it.
        Friend Sub Toggle(ByVal owner As System.Windows.Forms.Control)
            If popup IsNot Nothing AndAlso popup.Visible Then
                CloseUp()
                Return
            End If
            If Control Is Nothing Then Return
            If popup Is Nothing Then popup = New Form With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual}
            home = Control.Parent
            If home IsNot Nothing Then homeIndex = home.Controls.GetChildIndex(Control)
            homeBounds = Control.Bounds
            homeVisible = Control.Visible
            popup.Bounds = New Rectangle(owner.PointToScreen(New Point(0, owner.Height)),
                New Size(If(PreferredDropDownSize.Width > 0, PreferredDropDownSize.Width, Math.Max(owner.Width, homeBounds.Width)),
                         If(PreferredDropDownSize.Height > 0, PreferredDropDownSize.Height, homeBounds.Height)))
            popup.Controls.Add(Control)
            Control.Bounds = popup.ClientRectangle
            Control.Visible = True
            popup.Show(owner.FindForm())
        End Sub

        ' Hides the window and puts Control back where it was.
        Friend Sub CloseUp()
            If popup Is Nothing OrElse Not popup.Visible Then Return
            popup.Hide()
            If home IsNot Nothing Then
                home.Controls.Add(Control)
                home.Controls.SetChildIndex(Control, homeIndex)
            End If
            Control.Bounds = homeBounds
            Control.Visible = homeVisible
        End Sub
    End Class
End Namespace
