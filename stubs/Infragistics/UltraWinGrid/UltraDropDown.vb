' Stand-in for Infragistics.Win.UltraWinGrid.UltraDropDown (and the drop-down part shared with UltraCombo) of the program, written from the program's calls.
' An UltraDropDown set as a column's ValueList supplies the list that opens under the column's edited cell.
Namespace Infragistics.Win.UltraWinGrid
    Public MustInherit Class UltraDropDownBase
        Inherits UltraGridBase

        Protected Sub New()
            MyBase.New()
        End Sub

        Friend Overrides ReadOnly Property FollowsPosition As Boolean
            Get
                Return False
            End Get
        End Property

        Public Property ValueMember As String
        Public Property DisplayMember As String
        Public Property PreferredDropDownSize As Size
        Public Property UseFlatMode As DefaultableBoolean

        ''' <summary>Selects the row; while the list is open under a grid cell, the row becomes that cell's value.</summary>
        Public Overridable WriteOnly Property SelectedRow As UltraGridRow
            Set(ByVal value As UltraGridRow)
                ActiveRowF = value
                If ListOwner IsNot Nothing AndAlso value IsNot Nothing Then ListOwner.PickListRow(value, False)
                View.ShowCurrent()
            End Set
        End Property

        Private Function MemberColumn(ByVal member As String) As UltraGridColumn
            Dim cols As ColumnsCollection = DisplayLayout.Band0.Columns
            If Not String.IsNullOrEmpty(member) Then Return cols.Find(member)
            Return If(cols.Count > 0, cols(0), Nothing)
        End Function
        Friend Function ValueOf(ByVal r As UltraGridRow) As Object
            Dim c As UltraGridColumn = MemberColumn(ValueMember)
            Return If(c Is Nothing, DBNull.Value, r.Cells.CellFor(c).Value)
        End Function
        Friend Function DisplayValueOf(ByVal r As UltraGridRow) As Object
            Dim c As UltraGridColumn = MemberColumn(If(String.IsNullOrEmpty(DisplayMember), ValueMember, DisplayMember))
            Return If(c Is Nothing, DBNull.Value, r.Cells.CellFor(c).Value)
        End Function
        Friend Function FindRowByValue(ByVal v As Object) As UltraGridRow
            For Each r As UltraGridRow In Rows.Items
                Dim x As Object = ValueOf(r)
                If Object.Equals(x, v) OrElse String.Equals(Convert.ToString(x), Convert.ToString(v), StringComparison.CurrentCultureIgnoreCase) Then Return r
            Next
            Return Nothing
        End Function
        ''' <summary>The row whose DisplayMember text, or else ValueMember text, equals text (ignoring case).</summary>
        Friend Function FindRowByText(ByVal text As String) As UltraGridRow
            If String.IsNullOrEmpty(text) Then Return Nothing
            For Each r As UltraGridRow In Rows.Items
                If String.Equals(Convert.ToString(DisplayValueOf(r)), text, StringComparison.CurrentCultureIgnoreCase) Then Return r
            Next
            For Each r As UltraGridRow In Rows.Items
                If String.Equals(Convert.ToString(ValueOf(r)), text, StringComparison.CurrentCultureIgnoreCase) Then Return r
            Next
            Return Nothing
        End Function
    End Class

    Public Class UltraDropDown
        Inherits UltraDropDownBase
        Public Sub New()
            MyBase.New()
        End Sub
    End Class
End Namespace
