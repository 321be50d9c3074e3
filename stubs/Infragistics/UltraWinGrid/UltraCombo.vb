' Stand-in for the Infragistics UltraCombo of the Grid program, written from the program's calls: an editable combo whose
' Textbox holds the text and whose band-0 rows (over DataSource) open in a list under it. Keys typed in the Textbox raise the
' combo's KeyDown/KeyPress/TextChanged; a DataSource swapped while typing keeps the text and the open list shows the new rows.
Namespace Infragistics.Win.UltraWinGrid
    Public Enum UltraComboAction
        CloseDropDown
        ExitEditMode
    End Enum

    Public Class CheckedListSettings
        ''' <summary>
        ''' Stored only in this stub: nothing reads CheckStateMember, so the list shows no check
        ''' boxes, unlike UltraCombo, whose CheckedListSettings turn the list into a checked list
        ''' bound to that member.
        ''' </summary>
        Public Property CheckStateMember As String
    End Class

    Public Class UltraCombo
        Inherits UltraDropDownBase

        Private ReadOnly _textbox As New ComboTextBox With {.Dock = DockStyle.Fill}
        Private ReadOnly _button As New Button With {.Dock = DockStyle.Right, .Width = 18, .Text = "▼", .TabStop = False}
        Private _popup As Form

        Public Sub New()
            MyBase.New()
            Controls.Remove(View)
            Controls.Add(_textbox)
            Controls.Add(_button)
            Size = New Size(150, 20)
            AddHandler _textbox.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler _textbox.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler _textbox.TextChanged, Sub(s, e) OnTextChanged(e)
            AddHandler _textbox.Click, Sub(s, e) OnClick(e)
            AddHandler _textbox.LostFocus, Sub(s, e) BeginInvoke(New MethodInvoker(AddressOf CloseIfFocusLeft))
            AddHandler View.SelectionChanged, Sub(s, e) If ActiveRowF Is Nothing AndAlso View.SelectedCells.Count > 0 Then View.ClearSelection()
            AddHandler _button.Click, Sub(s, e)
                                          ToggleDropdown()
                                          _textbox.Focus()
                                      End Sub
        End Sub

        ''' <summary>
        ''' Stored only: typing does no auto-completing whatever the value, unlike UltraCombo, which
        ''' suggests or appends matching list text as this property sets.
        ''' </summary>
        Public Property AutoCompleteMode As AutoCompleteMode
        Public ReadOnly Property CheckedListSettings As New CheckedListSettings
        Public ReadOnly Property Textbox As TextBox
            Get
                Return _textbox
            End Get
        End Property
        Public Overrides Property Text As String
            Get
                If _textbox Is Nothing Then Return MyBase.Text
                Return _textbox.Text
            End Get
            Set(ByVal value As String)
                If _textbox Is Nothing Then MyBase.Text = value Else _textbox.Text = value
            End Set
        End Property

        ''' <summary>The ValueMember of the row whose text is shown; free text when no row matches.</summary>
        Public Property Value As Object
            Get
                Dim r As UltraGridRow = FindRowByText(Text)
                Return If(r Is Nothing, CObj(Text), ValueOf(r))
            End Get
            Set(ByVal value As Object)
                Dim r As UltraGridRow = FindRowByValue(value)
                ActiveRowF = r
                Text = If(r IsNot Nothing, Convert.ToString(DisplayValueOf(r)), If(IsDBNull(value), "", Convert.ToString(value)))
            End Set
        End Property
        ''' <summary>
        ''' Write-only in this stub, so the picked row cannot be read back through it, while
        ''' UltraCombo's SelectedRow can also be read.
        ''' </summary>
        Public Overrides WriteOnly Property SelectedRow As UltraGridRow
            Set(ByVal value As UltraGridRow)
                MyBase.SelectedRow = value
                If value IsNot Nothing Then Text = Convert.ToString(DisplayValueOf(value))
            End Set
        End Property

        Public ReadOnly Property IsDroppedDown As Boolean
            Get
                Return _popup IsNot Nothing AndAlso _popup.Visible
            End Get
        End Property
        Public Sub ToggleDropdown()
            If IsDroppedDown Then
                _popup.Hide()
                Return
            End If
            If _popup Is Nothing Then
                _popup = New ListPopup
                _popup.Controls.Add(View)
            End If
            Dim sz As Size = PreferredDropDownSize
            _popup.Size = New Size(If(sz.Width > 0, sz.Width, Math.Max(Width, 300)), If(sz.Height > 0, sz.Height, 200))
            _popup.Location = PointToScreen(New Point(0, Height))
            Dim focus As Boolean = ContainsFocus
            Dim f As Form = FindForm()
            _popup.Show(f)
            View.Rebuild()
            ShowPick()
            ' the shown list takes the keyboard under Mono: it goes back to the text box
            If focus AndAlso f IsNot Nothing AndAlso Form.ActiveForm IsNot f Then f.Activate()
            If focus Then _textbox.Focus()
        End Sub
        Public Function PerformAction(ByVal action As UltraComboAction) As Boolean
            If IsDroppedDown Then _popup.Hide()
            Return True
        End Function

        Private Sub CloseIfFocusLeft()
            If IsDroppedDown AndAlso Not ContainsFocus AndAlso Not _popup.ContainsFocus Then _popup.Hide()
        End Sub
        Private Sub Pick(ByVal r As UltraGridRow)
            ActiveRowF = r
            Text = Convert.ToString(DisplayValueOf(r))
            _textbox.SelectAll()
            ShowPick()
        End Sub
        Private Sub ShowPick()
            If Not IsDroppedDown OrElse ActiveRowF Is Nothing Then Return
            Dim gr As DataGridViewRow = View.FindRow(ActiveRowF)
            If gr IsNot Nothing AndAlso View.ColumnCount > 0 Then View.CurrentCell = gr.Cells(0)
        End Sub

        ' A click on a list row picks it and closes the list.
        Friend Overrides Sub UserClickCell(ByVal cell As UltraGridCell)
            Pick(cell.Row)
            _popup.Hide()
            _textbox.Focus()
        End Sub
        ' After the KeyDown handlers: Up/Down move through the open list, Enter picks the row moved to, Escape closes.
        Friend Overrides Function DefaultKeyDown(ByVal e As KeyEventArgs) As Boolean
            ' While the list is closed every key is left unhandled, so F4 and Alt+Down do not open
            ' it here as they do on UltraCombo; only the button opens it.
            If Not IsDroppedDown Then Return False
            Select Case e.KeyCode
                Case Keys.Up, Keys.Down
                    If Rows.Count = 0 Then Return True
                    Dim i As Integer = If(ActiveRowF Is Nothing, -1, Rows.Items.IndexOf(ActiveRowF)) + If(e.KeyCode = Keys.Up, -1, 1)
                    Pick(Rows(Math.Max(0, Math.Min(Rows.Count - 1, i))))
                    Return True
                Case Keys.Enter
                    If ActiveRowF Is Nothing OrElse ActiveRowF.IndexF < 0 Then Return False
                    Pick(ActiveRowF)
                    _popup.Hide()
                    Return True
                Case Keys.Escape
                    _popup.Hide()
                    Return True
            End Select
            Return False
        End Function
        ' Typed characters are left to the Textbox.
        Friend Overrides Sub DefaultKeyPress(ByVal e As KeyPressEventArgs)
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            _textbox.Focus()
        End Sub
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso _popup IsNot Nothing Then _popup.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Private Class ComboTextBox
            Inherits TextBox
            Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
                Select Case keyData And Keys.KeyCode
                    Case Keys.Up, Keys.Down, Keys.Enter, Keys.Escape
                        Return True
                End Select
                Return MyBase.IsInputKey(keyData)
            End Function
        End Class
    End Class
End Namespace
