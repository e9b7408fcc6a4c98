''' <summary>
''' Drives the list of returnable documents from start to finish against the reseeded test database:
''' the listing with its total and colours, opening a row's status update, preview and print, and
''' the pickers that narrow the list. The ui collection keeps these tests from running in parallel
''' with the update-screen tests, which share the database and the session globals.
''' </summary>
<Collection("ui")>
Public Class ListScreenTests
    Private Function Listed(ByVal frm As ICUpdtStatus) As String()
        ' Builds one entry for each shown grid row from its type, number and item code, so a
        ' voucher with two items appears twice.
        Return ShownRows(frm.DataGridView1).Select(Function(r) CStr(r.Cells("Type").Value & " " & r.Cells("Number").Value & " " & r.Cells("ItemCode").Value)).ToArray()
    End Function

    <Fact>
    Public Sub ShowListsReturnableLinesWithTotalAndColours()
        TestDb.Reset()
        Using frm As New ICUpdtStatus
            frm.Show()
            frm.gpstatus1.Checked = True
            frm.cmdShowReport.PerformClick()
            ' Left out of the list are the cancelled GDN 000003, the non-returnable GDN 000004 and
            ' the GP vouchers. GDN 000005 from branch 2 still shows.
            Assert.Equal({"GDN 000001 IT01", "GDN 000001 IT02", "GRN 000001 IT02", "GDN 000002 IT01", "GDN 000005 IT01"}, Listed(frm))
            ' 2 + 3 + 4 + 1 + 9 over the five listed rows.
            Assert.Equal(19D, CDec(frm.tqty.Text))
            Dim rows = ShownRows(frm.DataGridView1)
            ' Row 0 is an unreturned pass and row 3 is the returned GDN 000002.
            Assert.Equal(Color.Red, rows(0).DefaultCellStyle.ForeColor)
            Assert.Equal(Color.Black, rows(3).DefaultCellStyle.ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickOpensThatDocumentsStatusUpdate()
        TestDb.Reset()
        Using frm As New ICUpdtStatus
            frm.Show()
            frm.cmdShowReport.PerformClick()
            Dim shown As String = ""
            ' This is queued before the double-click because the update screen opens modally and
            ' the raise does not return until it closes. Row 2 is GRN 000001, whose first line is
            ' IT02 with quantity 4.
            OnModal(Of ICUpdtStatusupd)(Sub(upd) shown = upd.vochtype.Text & " " & upd.vochno.Text & " " & upd.corrdesc.Text & " " &
                                            upd.DataGridView1.Rows(0).Cells(3).Value & " " & upd.tqty.Text)
            Raise(frm.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 2))
            Assert.Equal("GRN 000001 Best Supplies IT02 4", shown)
        End Using
    End Sub

    <Fact>
    Public Sub PreviewAndPrintTheListedRows()
        TestDb.Reset()
        Using frm As New ICUpdtStatus
            frm.Show()
            frm.gpstatus1.Checked = True
            frm.cmdShowReport.PerformClick()
            frm.cmdPrvw.PerformClick()
            Dim prvw = Application.OpenForms.OfType(Of ShowCrystal).Single()
            Dim page As String() = prvw.CrystalReportViewer1.Controls(0).Text.Split({vbCrLf, vbLf}, StringSplitOptions.None)
            prvw.Close()
            ' The report's text lines come in this order: the layout name, then its four parameter
            ' values in index order.
            Assert.Equal({"icprntgpdt", "Test Co", "Gate Pass Status", "As On Dated : " & Format(Now(), "dd MMM, yyyy"), "UserId: tester"}, page.Take(5))
            ' A column-header line plus the five listed rows.
            Assert.Equal(1 + 5, page.Skip(5).Count(Function(l) l.Length > 0))

            frm.gpstatus2.Checked = True
            frm.cmdShowReport.PerformClick()
            Dim printed As New IO.StringWriter, stdout = Console.Out
            Console.SetOut(printed)
            Try
                frm.cmdPrnt.PerformClick()
            Finally
                Console.SetOut(stdout)
            End Try
            Dim lines = printed.ToString().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal("icprntgpsm", lines(0))
            ' The layout name, four parameters, the header and four data rows.
            Assert.Equal(5 + 1 + 4, lines.Length)
        End Using
    End Sub

    <Fact>
    Public Sub ItemAndPartyPickersFillTheBoxesThatFilterShow()
        TestDb.Reset()
        Using frm As New ICUpdtStatus
            frm.Show()
            ' The "ladd" filter matches Ladder because DataView filtering ignores case by default,
            ' so row 0 is IT02.
            OnModal(Of FindWind)(Sub(f)
                                     f.FindText.Text = "ladd"
                                     Raise(f.HelpGrid, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                                 End Sub)
            frm.h_itemcdfm.PerformClick()
            Assert.Equal("IT02", frm.itemcdfm.Text)

            PickNext("Acme")
            Raise(frm.corrcode, "OnKeyDown", New KeyEventArgs(Keys.F2))
            Assert.Equal("C001", frm.corrcode.Text)
            frm.cmdShowReport.PerformClick()
            ' Item IT02 and party C001 together leave one line.
            Assert.Equal({"GDN 000001 IT02"}, Listed(frm))

            ' Esc closes the dialog without a pick: the box keeps its code.
            OnModal(Of FindWind)(Sub(f) PressKey(f, Keys.Escape))
            frm.h_corrcode.PerformClick()
            Assert.Equal("C001", frm.corrcode.Text)
        End Using
    End Sub
End Class
