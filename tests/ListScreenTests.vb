<Collection("ui")>
Public Class ListScreenTests
    Private Function ShownRows(ByVal grid As DataGridView) As List(Of DataGridViewRow)
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
    End Function

    <Fact>
    Public Sub ShowListsReturnableLinesWithTotalAndColours()
        TestDb.Reset()
        Using frm As New ICUpdtStatus
            frm.Show()
            frm.gpstatus1.Checked = True
            frm.cmdShowReport.PerformClick()
            Dim rows = ShownRows(frm.DataGridView1)
            Assert.Equal({"GDN 000001 IT01", "GDN 000001 IT02", "GRN 000001 IT02", "GDN 000002 IT01", "GDN 000005 IT01"},
                         rows.Select(Function(r) r.Cells("Type").Value & " " & r.Cells("Number").Value & " " & r.Cells("ItemCode").Value))
            Assert.Equal(19D, CDec(frm.tqty.Text))
            Assert.Equal(Color.Red, rows(0).DefaultCellStyle.ForeColor)
            Assert.Equal(Color.Black, rows(3).DefaultCellStyle.ForeColor)
        End Using
    End Sub
End Class
