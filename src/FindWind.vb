''' <summary>
''' Lookup dialog that HelpShow opens: lists the rows of sHelpRSet, narrows them on sHelpColName as
''' the user types, and on Enter or double-click hands back the row's sHelpRetuCol value in
''' sHelpText with sHelpSele = True. Esc closes without a pick.
''' </summary>
Public Class FindWind
    Private dvHelp As DataView

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Enter
                PickRow()
                Return True
            Case Keys.Escape
                Me.Close()
                Return True
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub FindWind_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = sHelpCapt
        dvHelp = getdata(dsnCompType, dsnCompStr, sHelpRSet, sHelpParm).DefaultView
        HelpGrid.DataSource = dvHelp
        ' Widths are percentages of the grid, comma separated, one per column.
        Dim widths() As String = Split(sHelpColWidth, ",")
        For I As Integer = 0 To Math.Min(widths.Length, HelpGrid.Columns.Count) - 1
            If Val(widths(I)) > 0 Then HelpGrid.Columns(I).Width = HelpGrid.Width * Val(widths(I)) / 100
        Next
    End Sub

    Private Sub FindText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindText.TextChanged
        dvHelp.RowFilter = "Convert([" & sHelpColName & "], 'System.String') like '%" & Replace(FindText.Text, "'", "''") & "%'"
    End Sub

    Private Sub HelpGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles HelpGrid.CellDoubleClick
        If e.RowIndex >= 0 Then PickRow()
    End Sub

    Private Sub PickRow()
        If HelpGrid.CurrentRow Is Nothing Then Exit Sub
        sHelpText = Convert.ToString(CType(HelpGrid.CurrentRow.DataBoundItem, DataRowView)(sHelpRetuCol))
        sHelpSele = True
        Me.Close()
    End Sub
End Class
