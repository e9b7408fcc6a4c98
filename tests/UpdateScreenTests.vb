Imports MySql.Data.MySqlClient

''' <summary>
''' Every test reseeds first, and the shared ui collection keeps these tests off the database while
''' the list-screen tests run.
''' </summary>
<Collection("ui")>
Public Class UpdateScreenTests
    ''' <summary>Opens the update screen as the list screen does; no type and no number opens the latest GP.</summary>
    Private Function Open(ByVal vochtype As String, ByVal vochno As String) As ICUpdtStatusupd
        ' This is set before the screen is built because it is the value the list screen hands
        ' over. An empty value opens the latest GP.
        sLinkDoc = vochno
        Dim upd As New ICUpdtStatusupd
        upd.vochtype.Text = vochtype
        upd.vochno.Text = vochno
        upd.Show()
        Return upd
    End Function

    ''' <summary>
    ''' Cells 3, 5 and 7 hold item code, description and quantity. Val turns a stored quantity such
    ''' as 2.000 into 2, so it compares as a plain number.
    ''' </summary>
    Private Function Lines(ByVal upd As ICUpdtStatusupd) As String()
        Return ShownRows(upd.DataGridView1).Select(Function(r) CStr(r.Cells(3).Value & " " & r.Cells(5).Value & " " & Val(r.Cells(7).Value))).ToArray()
    End Function

    <Fact>
    Public Sub OpensTheLinkedOrLatestVoucherAndBrowses()
        TestDb.Reset()
        Using upd = Open("GDN", "000001")
            Assert.Equal(New Date(2026, 12, 1), upd.vochdate.Value.Date)
            Assert.Equal({"C001", "Acme Traders", "PO-11", "for repair", "Ali"}, {upd.corrcode.Text, upd.corrdesc.Text, upd.refno.Text, upd.remarks.Text, upd.gpassuser.Text})
            ' GDN 000001 is an outward pass that is returnable and not yet returned.
            Assert.True(upd.RadioButton2.Checked And upd.Returnable.Checked And Not upd.gpassreturned.Checked)
            ' iscancel is NULL here: not cancelled.
            Assert.False(upd.isCancel.Visible)
            Assert.Equal({"IT01 Drill Machine 2", "IT02 Ladder 3"}, Lines(upd))
            ' 2 + 3 from its two lines.
            Assert.Equal("5", upd.tqty.Text)

            ' The click is raised on the cell made current, and the footer shows that line's
            ' description and cost from icitems.
            upd.DataGridView1.CurrentCell = upd.DataGridView1.Rows(1).Cells(3)
            Raise(upd.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(3, 1))
            Assert.Equal({"Ladder", "300"}, {upd.itemdesc.Text, upd.cost_price.Text})

            upd.cmdNext.PerformClick()
            ' A returned pass shows its stored return user and stamp.
            Assert.Equal({"000002", "ali", "03/12/2026 10:00"}, {upd.vochno.Text, upd.gpassretuser.Text, upd.returndate.Text})
            Assert.True(upd.gpassreturned.Checked)
            upd.cmdNext.PerformClick()
            ' The cancelled GDN 000003 still browses but cannot be edited.
            Assert.True(upd.isCancel.Visible)
            Assert.False(upd.cmdEdt.Enabled)
            upd.cmdNext.PerformClick()
            upd.cmdNext.PerformClick()
            ' Browsing stays within branch 1 and type GDN, so branch 2's 000005 is never reached
            ' and the last Next leaves 000004 on screen.
            Assert.Equal("000004", upd.vochno.Text)
            upd.cmdPrev.PerformClick()
            Assert.Equal("000003", upd.vochno.Text)
        End Using
        ' No type and no number give the higher-numbered GP and its single line of quantity 6.
        Using upd = Open("", "")
            Assert.Equal({"GP", "000002", "Acme Traders"}, {upd.vochtype.Text, upd.vochno.Text, upd.corrdesc.Text})
            Assert.Equal({"IT02 Ladder 6"}, Lines(upd))
        End Using
    End Sub

    <Fact>
    Public Sub EditMarksReturnedAndSaveWritesThatVoucherOnly()
        ' With this access string the edit button stays off. sAccess is then reset for the rest of
        ' the test.
        TestDb.Reset("1011")
        Using upd = Open("GDN", "000001")
            Assert.False(upd.cmdEdt.Enabled)
        End Using
        sAccess = "1111"
        Using upd = Open("GDN", "000001")
            upd.cmdEdt.PerformClick()
            ' In edit mode only the returned flag opens. The party and the return date stay
            ' read-only.
            Assert.True(upd.gpassreturned.Enabled And upd.corrcode.ReadOnly And upd.returndate.ReadOnly)
            upd.gpassreturned.Checked = True
            ' Ticking stamps the session user and the time, and unticking clears both.
            Assert.Equal("tester", upd.gpassretuser.Text)
            Assert.NotEqual("", upd.returndate.Text)
            upd.gpassreturned.Checked = False
            Assert.Equal({"", ""}, {upd.gpassretuser.Text, upd.returndate.Text})
            upd.gpassreturned.Checked = True
            ' The stamp is captured so that the stored value can be compared as written.
            Dim stamped As String = upd.returndate.Text
            upd.cmdSav.PerformClick()
            Assert.False(upd.gpassreturned.Enabled)
            Assert.True(upd.cmdEdt.Enabled)

            ' GDN and GRN 000001 share a number, so the query fetches both; ordering by type puts
            ' GDN first. Only GDN should have changed.
            Dim rows = getdata("", dsnCompStr, "select vochtype,gpstatus,gpassreturned,gpassretuser,returndate from glmast where brancode=1 and vochno='000001' and vochtype<>'GP' order by vochtype")
            Assert.Equal({"GDN", "1", "1", "tester", stamped}, rows.Rows(0).ItemArray.Select(Function(v) CStr(v)))
            ' The untouched GRN keeps NULL return fields, which are read as empty.
            Assert.Equal({"GRN", "0", "0", "", ""}, rows.Rows(1).ItemArray.Select(Function(v) If(IsDBNull(v), "", CStr(v))))

            ' Undo brings back what is stored.
            upd.cmdEdt.PerformClick()
            upd.gpassreturned.Checked = False
            ' Undo reloads the saved row, which brings back the tick and the stamp.
            upd.cmdRev.PerformClick()
            Assert.True(upd.gpassreturned.Checked)
            Assert.Equal({"tester", stamped}, {upd.gpassretuser.Text, upd.returndate.Text})
        End Using
        Using frm As New ICUpdtStatus
            frm.Show()
            frm.cmdShowReport.PerformClick()
            ' The default list leaves the now-returned voucher out, and gpstatus3 brings it back.
            Assert.DoesNotContain(ShownRows(frm.DataGridView1), Function(r) r.Cells("Type").Value = "GDN" And r.Cells("Number").Value = "000001")
            frm.gpstatus3.Checked = True
            frm.cmdShowReport.PerformClick()
            Assert.Contains(ShownRows(frm.DataGridView1), Function(r) r.Cells("Type").Value = "GDN" And r.Cells("Number").Value = "000001")
        End Using
    End Sub

    <Fact>
    Public Sub FindButtonListsThisBranchsLiveVouchersOfTheType()
        TestDb.Reset()
        Using upd = Open("GDN", "000001")
            Dim listed As String() = {}
            OnModal(Of FindWind)(Sub(f)
                                     listed = ShownRows(f.HelpGrid).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
                                     f.FindText.Text = "4"
                                     PressKey(f, Keys.Enter)
                                 End Sub)
            upd.cmdFind.PerformClick()
            ' Only live branch-1 GDNs are listed: cancelled 000003 and branch 2's 000005 are
            ' missing.
            Assert.Equal({"000001", "000002", "000004"}, listed)
            ' Of those listed, only 000004 contains 4, and Enter loads it with its reference.
            Assert.Equal({"000004", "PO-15"}, {upd.vochno.Text, upd.refno.Text})

            ' Closed without a pick, the voucher on screen stays.
            OnModal(Of FindWind)(Sub(f) PressKey(f, Keys.Escape))
            upd.cmdFind.PerformClick()
            Assert.Equal({"000004", "PO-15"}, {upd.vochno.Text, upd.refno.Text})
        End Using
    End Sub

    <Fact>
    Public Sub FindTabNarrowsByPartyAndItemAndOpensTheDoubleClickedVoucher()
        TestDb.Reset()
        Using upd = Open("GDN", "000001")
            upd.TabControl1.SelectedTab = upd.TabPage2
            upd.FindItem.Text = "ladd"
            ' Among the GDNs only 000001 carries IT02. GP 000002 also carries IT02 but is another
            ' type.
            Assert.Equal({"000001"}, ShownRows(upd.FindGrid).Select(Function(r) CStr(r.Cells(1).Value)))
            upd.FindItem.Text = "drill"
            upd.FindAcct.Text = "acme"
            ' Both filters apply together, and they leave out the same cancelled and other-branch
            ' vouchers as the Find button.
            Assert.Equal({"000001", "000002", "000004"}, ShownRows(upd.FindGrid).Select(Function(r) CStr(r.Cells(1).Value)))
            upd.FindGrid.CurrentCell = upd.FindGrid.Rows(1).Cells(1)
            Raise(upd.FindGrid, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(upd.TabPage1, upd.TabControl1.SelectedTab)
            ' The double-click on row 1 opens its voucher on the first tab.
            Assert.Equal({"000002", "PO-13"}, {upd.vochno.Text, upd.refno.Text})
        End Using
    End Sub

    <Fact>
    Public Sub EditModeLinePickersRowButtonsAndAmount()
        TestDb.Reset()
        Using upd = Open("GDN", "000001")
            Dim grid = upd.DataGridView1
            upd.cmdEdt.PerformClick()
            upd.BAdd.PerformClick()
            ' A new line gets the next line number and location 01.
            Assert.Equal({"3", "01"}, {CStr(grid.Rows(2).Cells(0).Value), CStr(grid.Rows(2).Cells(1).Value)})

            ' The item picker button fills the code, the description and the footer.
            grid.CurrentCell = grid.Rows(2).Cells(4)
            ' Queued before the click because the picker is modal. Column 4 is the picker button
            ' beside the code cell.
            PickNext("drill")
            Raise(grid, "OnCellClick", New DataGridViewCellEventArgs(4, 2))
            Assert.Equal({"IT01", "Drill Machine", "Drill Machine", "1500"}, {grid.Rows(2).Cells(3).Value, grid.Rows(2).Cells(5).Value, upd.itemdesc.Text, upd.cost_price.Text})

            ' "?" typed in the code cell opens the picker too.
            grid.CurrentCell = grid.Rows(2).Cells(3)
            grid.Rows(2).Cells(3).Value = "?"
            PickNext("ladd")
            ' Ending the edit with "?" in the code cell opens the picker, and the pick replaces
            ' it.
            Raise(grid, "OnCellEndEdit", New DataGridViewCellEventArgs(3, 2))
            Assert.Equal({"IT02", "Ladder"}, {grid.Rows(2).Cells(3).Value, grid.Rows(2).Cells(5).Value})

            ' Quantity × rate gives the amount, and the total follows.
            grid.CurrentCell = grid.Rows(2).Cells(7)
            grid.Rows(2).Cells(7).Value = 2.5D
            grid.Rows(2).Cells(8).Value = 4.125D
            Raise(grid, "OnCellEndEdit", New DataGridViewCellEventArgs(7, 2))
            ' 2.5 × 4.125 = 10.3125, which shows as 10.31.
            Assert.Equal(10.31, Val(grid.Rows(2).Cells(9).Value))
            ' 2 + 3 + 2.5.
            Assert.Equal("7.5", upd.tqty.Text)

            ' F2 in the party box opens the party picker.
            PickNext("best")
            Raise(upd.corrcode, "OnKeyDown", New KeyEventArgs(Keys.F2))
            Assert.Equal("V002", upd.corrcode.Text)

            ' Deleting the current third line restores two lines and the total of 5.
            upd.BDel.PerformClick()
            Assert.Equal(2, grid.Rows.Count)
            Assert.Equal("5", upd.tqty.Text)
        End Using
    End Sub

    <Fact>
    Public Sub QuantityEditorTakesDigitsAndOneDecimalPoint()
        TestDb.Reset()
        Using upd = Open("GDN", "000001")
            Dim grid = upd.DataGridView1
            upd.cmdEdt.PerformClick()
            grid.CurrentCell = grid.Rows(0).Cells(7)
            grid.BeginEdit(True)
            Dim editor As TextBox = grid.EditingControl
            ' BeginEdit loads the cell's stored quantity, so the editor is cleared before typing.
            editor.Text = ""
            For Each c In "12a.5.-x"
                Dim e As New KeyPressEventArgs(c)
                ' Raising the event runs the column's KeyPress filter but inserts no text, so the
                ' loop appends each character the filter lets through.
                Raise(editor, "OnKeyPress", e)
                If Not e.Handled Then editor.AppendText(c)
            Next
            ' a, the second point, - and x are rejected. The first point passes because none is
            ' there yet.
            Assert.Equal("12.5", editor.Text)
        End Using
    End Sub
End Class
