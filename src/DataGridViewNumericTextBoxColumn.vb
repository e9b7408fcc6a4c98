''' <summary>
''' A text-box column whose editor takes digits only, and one decimal point where AllowDecimal is
''' set. The filter hooks the grid's editor as it shows for a cell of this column (Mono's text-box
''' cell brings its own editor whatever the cell's EditType says).
''' </summary>
Public Class DataGridViewNumericTextBoxColumn
    Inherits DataGridViewTextBoxColumn
    Private WithEvents mGrid As DataGridView

    Public Property AllowDecimal As Boolean

    Protected Overrides Sub OnDataGridViewChanged()
        MyBase.OnDataGridViewChanged()
        mGrid = Me.DataGridView
    End Sub

    Private Sub mGrid_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles mGrid.EditingControlShowing
        RemoveHandler e.Control.KeyPress, AddressOf Editor_KeyPress
        If mGrid.CurrentCell.OwningColumn Is Me Then AddHandler e.Control.KeyPress, AddressOf Editor_KeyPress
    End Sub

    Private Sub Editor_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
        ElseIf e.KeyChar = "."c And AllowDecimal And Not CType(sender, Control).Text.Contains(".") Then
        Else
            e.Handled = True
        End If
    End Sub
End Class
