''' <summary>
''' Lists returnable GRN and GDN vouchers from glmast with their ictran item lines, party and item
''' details, and filters them by status, item code, party code and direction. cmdShowReport_Click
''' builds the SQL from the filter controls, fills the shared dtTable, binds it to the grid, colours
''' rows by status and totals the quantity. RefrPrnt reuses that same dtTable for a Crystal report,
''' so the list must be shown before preview or print. Double-clicking a grid row opens
''' ICUpdtStatusupd for that voucher. The load handler reads session globals and optional date files
''' once per form instance.
''' </summary>
Public Class ICUpdtStatus
    Private ActiInit As Integer = 0
    Private misErrors As VariantType
    Private mQuery As String
    Private mErrMessage As String

    Private AlowAdd As Boolean
    Private AlowEdt As Boolean
    Private AlowDel As Boolean
    Private AlowPrnt As Boolean
    Private dtTable As DataTable

    ''' <summary>
    ''' Turns Enter into Tab for TextBox, ComboBox and DateTimePicker, so focus moves to the next
    ''' field. Returning True consumes the Enter key. Every other control, such as the grid or a
    ''' button, gets normal Enter handling from the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim vkey As Int32 = msg.WParam.ToInt32()
        Select Case vkey
            Case Keys.Enter
                Select Case Me.ActiveControl.GetType().Name.Trim().ToUpper()
                    Case ("TextBox").ToUpper
                        SendKeys.Send("{tab}")
                        Return True
                    Case ("ComboBox").ToUpper
                        SendKeys.Send("{tab}")
                        Return True
                    Case ("DateTimePicker").ToUpper
                        SendKeys.Send("{tab}")
                        Return True
                End Select
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub ICUpdtStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The ActiInit guard makes the setup below run only on the first Load of this instance.
        If ActiInit > 0 Then Exit Sub
        ActiInit = 1

        Me.Text = sMenudesc & " @ " & sCompName & " (" & sUserId & ") "
        Me.Tag = sFormpara

        ' sAccess holds one flag character per right, in the order add, edit, delete, print. For
        ' example, "1101" allows add, edit and print but not delete.
        AlowAdd = Mid(sAccess, 1, 1) = "1"
        AlowEdt = Mid(sAccess, 2, 1) = "1"
        AlowDel = Mid(sAccess, 3, 1) = "1"
        AlowPrnt = Mid(sAccess, 4, 1) = "1"

        ' If a date file is missing, cannot be read or does not parse as a date, its assignment is
        ' skipped, and mdatefm or mdateto keeps its earlier value.
        On Error Resume Next
        If IO.File.Exists(sStartupPath & "\parameters\datefm.txt") = True Then
            mdatefm = CDate(IO.File.ReadAllText(sStartupPath & "\parameters\datefm.txt"))
        End If
        If IO.File.Exists(sStartupPath & "\parameters\dateto.txt") = True Then
            mdateto = CDate(IO.File.ReadAllText(sStartupPath & "\parameters\dateto.txt"))
        End If
        On Error GoTo 0
    End Sub

    Private Sub h_itemcdfm_Click(sender As Object, e As EventArgs) Handles h_itemcdfm.Click
        ' The value returned by HelpShow for the item code lookup replaces the typed code. F2 in
        ' the box does the same.
        itemcdfm.Text = HelpShow("itemcode", Me.Name, itemcdfm.Text, "itemcode", "")
        itemcdfm.Focus()
    End Sub

    Private Sub itemcdfm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles itemcdfm.KeyDown
        If e.KeyCode = Keys.F2 Then
            itemcdfm.Text = HelpShow("itemcode", Me.Name, itemcdfm.Text, "itemcode", "")
            itemcdfm.Focus()
        End If
    End Sub

    Private Sub cmdShowReport_Click(sender As Object, e As EventArgs) Handles cmdShowReport.Click
        misErrors = 0
        If misErrors > 0 Then Exit Sub

        mQuery = "select a.VochDate as Date,a.vochtype as Type,a.Vochno as Number,a.gpasstype as In_Outward,c.acctdesc as PrtyName,"
        mQuery += "b.ItemCode,d.ItemDesc,d.PkngUnit,b.qty as Qty,"
        mQuery += "case a.gpstatus when 0 then 'Outstanding' else 'Returned' end as Status "
        mQuery += "from ((((glmast a "
        mQuery += "left join ictran b on b.vochtype=a.vochtype and b.vochno=a.vochno) "
        mQuery += "left join glaccts c on c.acctcode=a.corrcode) "
        mQuery += "left join icitems d on d.itemcode=b.itemcode) "
        mQuery += "left join icloca e on e.locacode=b.locacode) "
        ' Only vouchers that are not cancelled (null or <=0) and are marked returnable (>=1) are
        ' listed.
        mQuery += "where (a.iscancel is null or a.iscancel<=0) "
        mQuery += "and a.vochtype in('GRN','GDN') and (a.returnable is not null and a.returnable>=1) "
        ' gpstatus1 means all statuses, so no filter is added. gpstatus2 keeps gpstatus<=0, which
        ' the CASE shows as Outstanding. Any other choice keeps gpstatus>0, shown as Returned. The
        ' same radio button also picks the report layout in RefrPrnt.
        If gpstatus1.Checked = True Then
        Else
            If gpstatus2.Checked = True Then
                mQuery += "and a.gpstatus<=0 "
            Else
                mQuery += "and a.gpstatus>0 "
            End If
        End If
        ' A non-zero length counts as True, so the filter is added only when the box has non-blank
        ' text. Quotes are doubled so they stay inside the SQL literal.
        If Len(Trim(itemcdfm.Text)) Then
            mQuery += "and b.itemcode='" & Replace(itemcdfm.Text, "'", "''") & "'  "
        End If
        If Len(Trim(corrcode.Text)) Then
            mQuery += "and a.corrcode='" & Replace(Trim(corrcode.Text), "'", "''") & "' "
        End If
        ' A blank box or ALL adds no direction filter. INWARD limits the list to GRN, and any
        ' other text limits it to GDN.
        If Len(Trim(gpasstype.Text)) <= 0 Or gpasstype.Text = "ALL" Then
        Else
            If Trim(gpasstype.Text) = "INWARD" Then
                mQuery += "and a.vochtype='GRN' "
            Else
                mQuery += "and a.vochtype='GDN' "
            End If
        End If
        mQuery += "order by a.vochdate,a.vochtype,a.vochno,b.itemcode "


        ' dtTable is kept in a field because RefrPrnt builds its report from this exact result.
        dtTable = getdataseq(dsnCompType, dsnCompStr, mQuery)
        With DataGridView1
            .DataSource = dtTable.DefaultView
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .Columns!rowid.Width = 100
            .Columns!Date.Width = 100
            .Columns!Type.Width = 100
            .Columns!Number.Width = 100
            .Columns!In_Outward.Width = 100
            .Columns!PrtyName.Width = 100
            .Columns!ItemCode.Width = 100
            .Columns!ItemDesc.Width = 100
            .Columns!PkngUnit.Width = 100
            .Columns!Qty.Width = 100
            .Columns!Status.Width = 100

        End With
        ' The string comparison colours rows. "OUTSTANDING" is not greater than itself, so
        ' Outstanding rows turn red. "RETURNED" sorts after "OUTSTANDING", so Returned rows stay
        ' black. Rows with a null status keep their default colour.
        For Each row As DataGridViewRow In DataGridView1.Rows
            If row.IsNewRow Then : Continue For : End If
            If IsDBNull(row.Cells("Status").Value) Then Continue For
            If Not UCase(Trim(row.Cells("Status").Value)) > "OUTSTANDING" Then
                row.DefaultCellStyle.ForeColor = Color.Red
            Else
                row.DefaultCellStyle.ForeColor = Color.Black
            End If
        Next row

        ' Any error from Compute or from assigning its result to the text box is ignored, and tqty
        ' keeps its previous text.
        On Error Resume Next
        tqty.Text = dtTable.Compute("sum(qty)", "")
        On Error GoTo 0
    End Sub

    Private Sub cmdPrvw_Click(sender As Object, e As EventArgs) Handles cmdPrvw.Click
        RefrPrnt(1)
    End Sub

    Private Sub cmdPrnt_Click(sender As Object, e As EventArgs) Handles cmdPrnt.Click
        RefrPrnt(2)
    End Sub

    ''' <summary>
    ''' A destout of 1 opens the viewer form, and any other value prints at once. dtTable must
    ''' already be filled by cmdShowReport_Click.
    ''' </summary>
    Private Sub RefrPrnt(destout As Integer)
        Dim rptobj As Object
        Dim ShowRpt As ShowCrystal

        misErrors = 0
        If misErrors > 0 Then Exit Sub
        If dtTable.Rows.Count <= 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Data not exist for selected criteria")
            Exit Sub
        End If
        ' With all statuses selected the icprntgpdt report is used. Otherwise the icprntgpsm
        ' report is used.
        If gpstatus1.Checked = True Then
            rptobj = New icprntgpdt()
        Else
            rptobj = New icprntgpsm()
        End If
        rptobj.SetDataSource(dtTable)
        ' The report parameters are filled by position: company, menu title, the current date as
        ' "dd MMM, yyyy", then the user id.
        rptobj.SetParameterValue(0, sCompName)
        rptobj.SetParameterValue(1, sMenudesc)
        rptobj.SetParameterValue(2, "As On Dated : " & Format(Now(), "dd MMM, yyyy"))
        rptobj.SetParameterValue(3, "UserId: " & sUserId)
        Me.Cursor = Cursors.Default
        ShowRpt = New ShowCrystal
        With ShowRpt
            .CrystalReportViewer1.ReportSource = rptobj
            If destout = 1 Then
                .Show()
            Else
                ' In print mode the viewer form is never shown. Its viewer is used only to send
                ' the report to the printer.
                .CrystalReportViewer1.PrintReport()
            End If
        End With
    End Sub


    Private Sub ICUpdtStatus_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Errors are skipped, so a double-click on the header (RowIndex -1) leaves vochno as
        ' Nothing. Its trimmed length is then 0, and no dialog opens.
        On Error Resume Next
        Dim vochtp As String
        Dim vochno As String
        Dim UpdtForm As ICUpdtStatusupd
        With DataGridView1
            vochtp = .Rows(e.RowIndex).Cells("type").Value
            vochno = .Rows(e.RowIndex).Cells("number").Value
        End With
        If Len(Trim(vochno)) Then
            ' sLinkDoc is set to the voucher number before the dialog opens, so it is available to
            ' other forms while the dialog is in use.
            sLinkDoc = vochno
            UpdtForm = New ICUpdtStatusupd
            With UpdtForm
                .vochtype.Text = vochtp
                .vochno.Text = vochno
                ' The dialog is modal, so this handler waits until the update form closes.
                .ShowDialog()
            End With
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub itemcdto_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub

    Private Sub gpasstype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles gpasstype.SelectedIndexChanged

    End Sub

    Private Sub h_corrcode_Click(sender As Object, e As EventArgs) Handles h_corrcode.Click
        ' The party code is looked up as an acctcode, which the report query matches against
        ' glmast.corrcode.
        corrcode.Text = HelpShow("acctcode", Me.Name, corrcode.Text, "acctcode", "")
        corrcode.Focus()
    End Sub

    Private Sub corrcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles corrcode.KeyDown
        If e.KeyCode = Keys.F2 Then
            corrcode.Text = HelpShow("acctcode", Me.Name, corrcode.Text, "acctcode", "")
            corrcode.Focus()
        End If
    End Sub

End Class
