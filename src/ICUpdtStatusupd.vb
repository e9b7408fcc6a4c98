' Shows stored vouchers of one voucher type for the current branch, with the header from glmast
' and the lines from ictran, and lets the user set or clear a returned flag, which is all that
' saving writes back. AddMode is 0 (vbEmpty) while browsing and 1 (vbNull) while editing. CurRec
' becomes 1 once the number in vochno is found in glmast. Load, navigation and search each put a
' number into vochno and call InitReco, which sets CurRec; RefrForm then reloads fields and grid
' from the database, and ActiForm with ButtRefr enable controls for the mode. Find_Now lists
' voucher lines on the search tab.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Public Class ICUpdtStatusupd
    Dim ActiInit As VariantType
    ''' <summary>
    ''' 0 (vbEmpty) when vochno has no glmast row for this branch and type, 1 (vbNull) after
    ''' InitReco or a save finds one; ButtRefr only offers Edit when it is above 0.
    ''' </summary>
    Dim CurRec As VariantType
    ''' <summary>
    ''' Mode flag: 0 means browse and 1 means edit, and handlers compare it with "&lt; 1" or "&gt;=
    ''' 1". Most handlers that change data exit while it is 0.
    ''' </summary>
    Dim AddMode As VariantType
    ''' <summary>
    ''' Error count for cmdsav_Click; it is reset to 0 before each check.
    ''' </summary>
    Dim misErrors As VariantType
    ''' <summary>
    ''' Shared query buffer: every method that hits the database builds its SQL here first and
    ''' overwrites whatever the previous call left.
    ''' </summary>
    Dim mQuery As String
    Dim MaxCode As VariantType
    Dim CurrCode As VariantType
    ''' <summary>
    ''' Set by RefrTotal to the number of grid rows.
    ''' </summary>
    Dim mtranno As Integer
    ''' <summary>
    ''' Result of the last Find_Now; FindGrid is bound to its DefaultView.
    ''' </summary>
    Dim dtFindHelpData As DataTable
    Dim mFindQuery As String
    Dim mFindCond As String
    Dim mErrMessage As String
    ''' <summary>
    ''' Date given to a new voucher; set at load and replaced by the voucher date after each
    ''' successful save.
    ''' </summary>
    Dim mCurrDate As Date

    ''' <summary>
    ''' Rights from the first four characters of sAccess, set once at load; only AlowEdt is
    ''' consulted on this form (in ButtRefr).
    ''' </summary>
    Dim AlowAdd As Boolean
    Dim AlowEdt As Boolean
    Dim AlowDel As Boolean
    Dim AlowPrnt As Boolean

    ''' <summary>
    ''' Turns Enter into Tab on the listed control types so Enter moves focus through the fields,
    ''' and returns True so the Enter itself is dropped.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' The key comes from the message's WParam, which carries no modifier bits, so Shift+Enter
        ' or Ctrl+Enter also count as Enter here.
        Dim KeyCode As Keys = msg.WParam.ToInt32
        Dim handle As Boolean
        Select Case KeyCode
            Case Keys.Enter
                ' Both sides are upper-cased, so "Checkbox" still matches the CheckBox type name
                ' and "Splitcontainer" matches SplitContainer.
                Select Case Me.ActiveControl.GetType.Name.Trim.ToUpper
                    Case "NumericUpDown".ToUpper
                        System.Windows.Forms.SendKeys.Send("{tab}")
                        handle = True
                    Case "TextBox".ToUpper
                        System.Windows.Forms.SendKeys.Send("{tab}")
                        handle = True
                    Case "RadioButton".ToUpper
                        System.Windows.Forms.SendKeys.Send("{tab}")
                        handle = True
                    Case "DateTimePicker".ToUpper
                        System.Windows.Forms.SendKeys.Send("{tab}")
                        handle = True
                    Case "ComboBox".ToUpper
                        System.Windows.Forms.SendKeys.Send("{tab}")
                        handle = True
                    Case "Checkbox".ToUpper
                        System.Windows.Forms.SendKeys.Send("{tab}")
                        handle = True
                    Case "TabControl".ToUpper
                        System.Windows.Forms.SendKeys.Send("{tab}")
                        handle = True
                    ' Enter on a SplitContainer returns False without calling the base, so the key
                    ' is not consumed and goes on to normal handling.
                    Case "Splitcontainer".ToUpper
                    Case Else
                        handle = MyBase.ProcessCmdKey(msg, keyData)
                End Select
            Case Else
                handle = MyBase.ProcessCmdKey(msg, keyData)
        End Select
        Return handle
    End Function

    ''' <summary>
    ''' Sets up the form in browse mode and opens a voucher: the one passed in sLinkDoc if given,
    ''' else the highest number found by RefrRows.
    ''' </summary>
    Private Sub ICUpdtStatusupd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = sMenudesc & " @ " & sCompName & " (" & sUserId & ") "
        ' Each right is a "1" at a fixed position in sAccess: "1101" allows add, edit and print
        ' but not delete. A shorter string leaves the missing rights off.
        AlowAdd = (Mid(sAccess, 1, 1) = "1")
        AlowEdt = (Mid(sAccess, 2, 1) = "1")
        AlowDel = (Mid(sAccess, 3, 1) = "1")
        AlowPrnt = (Mid(sAccess, 4, 1) = "1")

        ' Start in browse mode with no current record; InitReco relies on AddMode being 0 to look
        ' the voucher up.
        ActiInit = vbEmpty
        CurRec = vbEmpty
        AddMode = vbEmpty
        ' Every query on this screen filters on this voucher type: the caller's, else "GP".
        If Len(Trim(vochtype.Text)) = 0 Then vochtype.Text = "GP"
        ' The date is formatted with the same pattern the picker uses and converted back to a
        ' Date.
        mCurrDate = Format(Date.Now, sDtFormatMMM)
        Me.KeyPreview = True

        ' The picker shows the same pattern used elsewhere for dates on this form.
        vochdate.Format = DateTimePickerFormat.Custom
        vochdate.CustomFormat = sDtFormatMMM

        RadioButton1.Checked = True

        ' Columns must exist before RefrRows and InitReco, because RefrForm fills rows by column
        ' position.
        SetupGridView()
        RefrRows()

        ' Opens the voucher that RefrRows put in vochno; with no vouchers vochno is "" and CurRec
        ' stays 0.
        InitReco()
        TabControl1.SelectedTab = TabPage1
        ' A voucher number handed over by the caller overrides the latest one and is opened in
        ' browse mode.
        linkvochno.Text = sLinkDoc
        If Len(Trim(linkvochno.Text)) <> 0 Then
            TabControl1.SelectedTab = TabPage1
            vochno.Text = linkvochno.Text
            AddMode = vbEmpty
            InitReco()
        End If
    End Sub

    ''' <summary>
    ''' Puts the highest vochno of this branch and type into vochno, so the form opens on the latest
    ''' voucher.
    ''' </summary>
    Private Sub RefrRows()
        vochno.Text = ""
        mQuery = "Select max(vochno) as MaxCode From glmast " _
            & "where brancode=" & sBranCode & " and vochtype='" & vochtype.Text & "'"
        Dim RsTemp As DataTable = getdata(dsnCompType, dsnCompStr, mQuery)
        ' An aggregate query returns one row even on an empty table; the NULL check below is what
        ' leaves vochno blank when no voucher exists.
        If RsTemp.Rows.Count < 1 Then Exit Sub
        If Not IsDBNull(RsTemp.Rows(0)("MaxCode")) Then vochno.Text = RsTemp.Rows(0)("MaxCode")
    End Sub

    ''' <summary>
    ''' Loads the voucher in vochno. In browse mode it first checks glmast and sets CurRec to 1 if
    ''' the number exists, else 0. In edit mode the lookup is skipped and CurRec is kept. It then
    ''' redraws through RefrForm and ActiForm.
    ''' </summary>
    Private Sub InitReco()
        If AddMode = vbEmpty Then
            CurRec = vbEmpty
            AddMode = vbEmpty
            ' The key is branch code plus voucher type plus voucher number; the same three-part
            ' filter appears in every glmast and ictran query on this form.
            mQuery = "Select vochtype,vochno,vochdate From glmast " _
            & "where brancode=" & sBranCode & " and vochtype='" & vochtype.Text & "' and vochno='" & SqlText(vochno.Text) & "' "
            Dim rsReco As DataTable = getdata(dsnCompType, dsnCompStr, mQuery)
            If rsReco.Rows.Count >= 1 Then
                CurRec = vbNull
            End If
        End If
        RefrForm()
        ActiForm()
    End Sub

    ''' <summary>
    ''' Fills the screen from the database. Header fields are cleared and reloaded in browse mode,
    ''' or in edit mode when CurRec is 0. In edit mode with a found record they are left as typed.
    ''' The account description, grid and total are reloaded in every case, so unsaved grid edits
    ''' are replaced by stored lines.
    ''' </summary>
    Private Sub RefrForm()

        ' Example: after cmdEdt AddMode is 1 and CurRec is 1, so this block is skipped and the
        ' header keeps what is on screen.
        If AddMode = vbEmpty Or (AddMode = vbNull And CurRec = vbEmpty) Then
            isCancel.Visible = False
            txtMessage.Text = ""
            corrcode.Text = ""
            corrdesc.Text = ""
            remarks.Text = ""
            refno.Text = ""

            tqty.Text = 0
            gpassuser.Text = ""
            Returnable.Checked = False

            gpassreturned.Checked = False
            gpassretuser.Text = ""
            returndate.Text = ""

            ' CurRec 0 in edit mode means a new voucher: "**NEW**" as its number and mCurrDate as
            ' its date. In browse mode the number is left as it was.
            If CurRec <= 0 Then
                If AddMode = vbNull Then
                    vochno.Text = "**NEW**"
                    vochdate.Value = mCurrDate

                End If
            Else

                ' Full header row for the voucher; if it has vanished since InitReco, the cleared
                ' fields stay empty.
                mQuery = "Select * from glmast " _
                & "where brancode=" & sBranCode & " and vochtype='" & vochtype.Text & "' and vochno='" & SqlText(vochno.Text) & "' "
                Dim rsReco As DataTable = getdata(dsnCompType, dsnCompStr, mQuery)


                If rsReco.Rows.Count >= 1 Then

                    'Main Info
                    isCancel.Visible = If(IsDBNull(rsReco.Rows(0)("iscancel")), _
                                            False, If(rsReco.Rows(0)("iscancel") <= 0, False, True))
                    ' iscancel above 0 shows the cancelled label, which also keeps Edit disabled
                    ' in ButtRefr.
                    vochno.Text = IIf(IsDBNull(rsReco.Rows(0)("vochno")), "", rsReco.Rows(0)("vochno"))
                    ' The stored date goes through the same display pattern before reaching the
                    ' picker.
                    vochdate.Value = Format(rsReco.Rows(0)("vochdate"), sDtFormatMMM)

                    corrcode.Text = IIf(IsDBNull(rsReco.Rows(0)("corrcode")), "", rsReco.Rows(0)("corrcode"))
                    refno.Text = IIf(IsDBNull(rsReco.Rows(0)("refno")), "", rsReco.Rows(0)("refno"))
                    remarks.Text = IIf(IsDBNull(rsReco.Rows(0)("remarks")), "", rsReco.Rows(0)("remarks"))

                    ' A NULL user leaves the box empty from the clearing step above.
                    If IsDBNull(rsReco.Rows(0)("gpassuser")) = True Then
                    Else
                        gpassuser.Text = Trim(rsReco.Rows(0)("gpassuser"))
                    End If
                    If IsDBNull(rsReco.Rows(0)("Returnable")) = True Then
                    Else
                        If Val(rsReco.Rows(0)("returnable")) <= 0 Then
                            Returnable.Checked = False
                        Else
                            Returnable.Checked = True
                        End If
                    End If

                    ' NULL, empty or "I" selects RadioButton1; any other value selects
                    ' RadioButton2. RadioButton1 is also the default set at load.
                    If IsDBNull(rsReco.Rows(0)("gpasstype")) = True Then
                        RadioButton1.Checked = True
                    ElseIf Len(rsReco.Rows(0)("gpasstype")) <= 0 Then
                        RadioButton1.Checked = True
                    ElseIf Trim(rsReco.Rows(0)("gpasstype")) = "I" Then
                        RadioButton1.Checked = True
                    Else
                        RadioButton2.Checked = True
                    End If

                    ' The stored flag counts as returned only when its numeric value is above 0;
                    ' NULL or 0 leaves the box unticked.
                    If IsDBNull(rsReco.Rows(0)("gpassreturned")) = True Then
                        gpassreturned.Checked = False
                    ElseIf Val(rsReco.Rows(0)("gpassreturned")) <= 0 Then
                        gpassreturned.Checked = False
                    Else
                        gpassreturned.Checked = True
                    End If

                    If IsDBNull(rsReco.Rows(0)("gpassretuser")) = True Then
                    Else
                        gpassretuser.Text = Trim(rsReco.Rows(0)("gpassretuser"))
                    End If
                    If IsDBNull(rsReco.Rows(0)("returndate")) = True Then
                    Else
                        returndate.Text = Trim(rsReco.Rows(0)("returndate"))
                    End If

                End If
            End If
        End If

        ' The account description is looked up again from corrcode on every refresh, whether the
        ' header was reloaded or kept.
        corrdesc.Text = ""
        mQuery = "Select acctdesc from glaccts where acctcode='" & SqlText(corrcode.Text) & "' "
        Dim RsTemp As DataTable = getdata(dsnCompType, dsnCompStr, mQuery)
        If RsTemp.Rows.Count >= 1 Then
            corrdesc.Text = IIf(IsDBNull(RsTemp.Rows(0)("acctdesc")), "", RsTemp.Rows(0)("acctdesc"))
        End If

        ' Rebuilds the columns and reloads the voucher's lines from ictran, then sums the
        ' quantities.
        PopulateDataGridView()

        RefrTotal()
    End Sub

    ''' <summary>
    ''' Applies the current mode to the controls. The returned checkbox is the only header control
    ''' unlocked by edit mode. The returned-by user and date stay read-only because
    ''' gpassreturned_CheckedChanged fills them.
    ''' </summary>
    Private Sub ActiForm()
        TabControl1.SelectedTab = TabPage1
        gpassreturned.Enabled = (AddMode >= 1)
        gpassretuser.ReadOnly = True
        returndate.ReadOnly = True

        ButtRefr()
        ' Panel1 stays enabled in both modes; only its colour marks browse (grey) against edit
        ' (transparent).
        If AddMode = vbEmpty Then
            Panel1.Enabled = True
            Panel1.BackColor = Color.LightGray
        Else
            Panel1.Enabled = True
            Panel1.BackColor = Color.Transparent
            If vochdate.Enabled Then
                vochdate.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' All buttons start disabled except Exit, then the mode decides: browse offers Edit, Find,
    ''' Previous and Next, and edit offers only Save and Revert.
    ''' </summary>
    Private Sub ButtRefr()
        cmdEdt.Enabled = False
        cmdSav.Enabled = False
        cmdRev.Enabled = False

        cmdExt.Enabled = True
        cmdFind.Enabled = False
        cmdPrev.Enabled = False
        cmdNext.Enabled = False
        If AddMode = vbEmpty Then
            ' Edit needs the edit right, a voucher found in glmast and a voucher not marked
            ' cancelled.
            cmdEdt.Enabled = AlowEdt And (CurRec > 0) And Not (isCancel.Visible)
            cmdFind.Enabled = True
            cmdSav.Enabled = False
            cmdRev.Enabled = False

            cmdExt.Enabled = True
            cmdPrev.Enabled = True
            cmdNext.Enabled = True
        Else
            cmdSav.Enabled = True
            cmdRev.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Starts a new voucher by entering edit mode with CurRec 0, which makes RefrForm clear the
    ''' header and show "**NEW**". A click while already editing does nothing.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl1.SelectedTab = TabPage1
        If AddMode = vbEmpty Then
            AddMode = vbNull
            CurRec = vbEmpty
            InitReco()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Enters edit mode on the shown voucher without reloading it: CurRec stays 1, so RefrForm is
    ''' not called and the fields keep their values.
    ''' </summary>
    Private Sub cmdEdt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdt.Click
        TabControl1.SelectedTab = TabPage1
        If AddMode = vbEmpty Then
            AddMode = vbNull
        End If
        ActiForm()
    End Sub


    ''' <summary>
    ''' Saves only the return status of the shown voucher. The header fields other than these and
    ''' the grid lines are not written. After a successful update the form drops back to browse mode
    ''' and reloads from the database.
    ''' </summary>
    Private Sub cmdsav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSav.Click
        ' Recounts the grid total before saving.
        RefrTotal()

        misErrors = vbEmpty
        Dim mResp As VariantType
        ' Validation runs only while no earlier error was counted; a failure puts focus on the
        ' date and stops the save.
        If misErrors <= 0 And IsDBNull(vochdate.Value) Then
            mResp = MsgBox("Date not properly entered!", , "WARNING")
            misErrors = misErrors + 1
        End If
        If misErrors > 0 Then

            vochdate.Focus()
        Else

            txtMessage.Text = ""
            mErrMessage = ""
            misErrors = vbEmpty


            ' The UPDATE sets gpstatus and gpassreturned to the same 1 or 0 from the checkbox,
            ' plus the user and date text that the checkbox handler filled.
            mQuery = "Update glmast Set "
            mQuery = mQuery & "gpstatus=" & IIf(gpassreturned.Checked, 1, 0) & ","
            mQuery = mQuery & "gpassreturned=" & IIf(gpassreturned.Checked, 1, 0) & ","
            mQuery = mQuery & "gpassretuser='" & SqlText(gpassretuser.Text) & "',"
            mQuery = mQuery & "returndate='" & SqlText(returndate.Text) & "' "
            ' Targets exactly one voucher by branch, type and number, so a vochno with no stored
            ' row updates nothing.
            mQuery = mQuery & "where brancode=" & sBranCode & " and vochtype='" & vochtype.Text & "' and vochno='" & SqlText(vochno.Text) & "' "
            ' exec_sql returns error text; an empty string means the update ran.
            mErrMessage = exec_sql(dsnCompType, dsnCompStr, mQuery)

            ' A failure shows the error with the full query and leaves the form in edit mode so
            ' the user can retry or revert.
            If Len(Trim(mErrMessage)) > 0 Then
                MsgBox(mErrMessage & " (" & mQuery & ") ", , Nothing)
            Else
                If Len(Trim(mErrMessage)) > 0 Then
                    misErrors = misErrors + 1
                    txtMessage.Text = mErrMessage
                    MsgBox("Saving Failed ...... " & Trim(mErrMessage), , Nothing)
                Else
                    ' The saved date becomes the default for the next new voucher.
                    mCurrDate = vochdate.Value

                    ' Back to browse with CurRec 1, so RefrForm reloads the stored row and the
                    ' grid, and ActiForm switches the buttons back.
                    AddMode = vbEmpty
                    CurRec = vbNull

                    RefrForm()
                    ActiForm()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Discards edits: both flags go to 0 and InitReco reloads the voucher in vochno from the
    ''' database.
    ''' </summary>
    Private Sub cmdrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRev.Click
        CurRec = vbEmpty
        AddMode = vbEmpty
        InitReco()
    End Sub

    ''' <summary>
    ''' Opens the shared voucher lookup for this voucher type; an empty result means the user picked
    ''' nothing and the form stays as it was.
    ''' </summary>
    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        TabControl1.SelectedTab = TabPage1
        Dim selcode As String = ""
        selcode = HelpShow("vochno", Me.Name, vochtype.Text, "vochno", "")
        If Len(Trim(selcode)) <> 0 Then
            vochno.Text = selcode
            AddMode = vbEmpty
            InitReco()
        End If
    End Sub

    ''' <summary>
    ''' Moves to the highest voucher number below the current one for this branch and type.
    ''' </summary>
    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        TabControl1.SelectedTab = TabPage1
        Dim selcode As String = ""
        ' Example: with vouchers 0005, 0007 and 0009 and 0007 shown, MAX below 0007 gives 0005; on
        ' 0005 MAX is NULL, selcode is "" and the form stays put.
        mQuery = "select max(vochno) as vochno From glmast " _
            & "Where brancode=" & sBranCode & " and vochtype='" & vochtype.Text & "' and vochno<'" & SqlText(vochno.Text) & "' "
        Dim rsReco As DataTable = getdata(dsnCompType, dsnCompStr, mQuery)
        If rsReco.Rows.Count <= 0 Then Exit Sub
        selcode = IIf(IsDBNull(rsReco.Rows(0)("vochno")), "", rsReco.Rows(0)("vochno"))
        If Len(Trim(selcode)) <> 0 Then
            vochno.Text = selcode
            AddMode = vbEmpty
            InitReco()
        End If
    End Sub

    ''' <summary>
    ''' Moves to the lowest voucher number above the current one; past the last voucher MIN is NULL
    ''' and nothing changes.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        TabControl1.SelectedTab = TabPage1
        Dim selcode As String = ""
        mQuery = "select min(vochno) as vochno From glmast " _
            & "Where brancode=" & sBranCode & " and vochtype='" & vochtype.Text & "' and vochno>'" & SqlText(vochno.Text) & "' "
        Dim rsReco As DataTable = getdata(dsnCompType, dsnCompStr, mQuery)
        If rsReco.Rows.Count <= 0 Then Exit Sub
        selcode = IIf(IsDBNull(rsReco.Rows(0)("vochno")), "", rsReco.Rows(0)("vochno"))
        If Len(Trim(selcode)) <> 0 Then
            vochno.Text = selcode
            AddMode = vbEmpty
            InitReco()
        End If
    End Sub

    Private Sub cmdext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Account lookup for corrcode, only in edit mode; the picked code replaces the box text.
    ''' </summary>
    Private Sub h_corrcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_corrcode.Click
        If AddMode < 1 Then Exit Sub
        corrcode.Text = HelpShow("prtycode", Me.Name, corrcode.Text, "acctcode", "")
        corrcode.Focus()
    End Sub

    ''' <summary>
    ''' F2 in corrcode opens the same account lookup as the help button, again only while editing.
    ''' </summary>
    Private Sub corrcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles corrcode.KeyDown
        If AddMode < 1 Then Exit Sub
        If e.KeyCode = Keys.F2 Then
            corrcode.Text = HelpShow("prtycode", Me.Name, corrcode.Text, "acctcode", "")
            corrcode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the account description for the code typed. An unknown code is reported and refocused
    ''' only in edit mode; in browse mode the description is simply left blank.
    ''' </summary>
    Private Sub corrcode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles corrcode.LostFocus
        corrdesc.Text = ""
        If Len(Trim(corrcode.Text)) <> 0 Then
            mQuery = "Select * from glaccts where acctcode='" & SqlText(corrcode.Text) & "' "
            Dim rsCode As DataTable = getdata(dsnCompType, dsnCompStr, mQuery)
            If rsCode.Rows.Count >= 1 Then
                corrdesc.Text = IIf(IsDBNull(rsCode.Rows(0)("acctdesc")), "", rsCode.Rows(0)("acctdesc"))
            ElseIf AddMode >= 1 Then
                MsgBox("Invalid Code, Please re-enter correct one!", , Nothing)
                corrcode.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the print query for the shown voucher and stops with a message when it returns no
    ''' rows.
    ''' </summary>
    Private Sub RefrPrnt(ByVal destout As Integer)
        TabControl1.SelectedTab = TabPage1
        Me.Cursor = Cursors.AppStarting

        Dim mQuery As String
        ' The company name, address, phone, e-mail and registration numbers are placed into the
        ' query as literal columns, so they repeat on every returned row.
        mQuery = "select '" & sCompName & "' as distname,"
        mQuery += "'" & sCompaddr & "' as distaddr,'" & sComptelno & "' as disttel,"
        mQuery += "'' as url,'" & sCompemailid & "' as emailid,"
        mQuery += "'" & sCompgstno & "' as sregno,'" & sCompntnno & "' as ntnno,"
        '------Initial Info
        mQuery += "a.vochtype,a.vochno,a.vochdate,a.gpassuser as refno,a.refdate,a.remarks,"
        mQuery += "c.acctdesc as PrtyName,"
        mQuery += "c.address as PrtyAddr,c.telno as PrtyTel,c.strno as PrtyGST,"
        mQuery += "a.corrcode as PrtyCode,c.acctdesc as PrtyDesc,"
        mQuery += "a.footer1,a.footer2,a.footer3,a.footer4,a.footer5,"
        '-----Detailed Information
        mQuery += "b.tranno,b.locacode,b.itemcode,d.itemdesc,d.packsize,d.pkngunit,b.serialno,"
        mQuery += "b.qty,b.qty as qtydsp,b.rate,b.amount,b.discamnt,b.staxpct,b.staxamnt,b.netamnt,"
        ' Some columns go out under other names: gpassuser as refno and returnable as discpct.
        mQuery += "a.returnable as discpct "

        mQuery += "from (((glmast a "
        mQuery += "left join ictran b on b.brancode=a.brancode and b.vochtype=a.vochtype and b.vochno=a.vochno) "
        mQuery += "left join glaccts c on c.acctcode=a.corrcode) "
        mQuery += "left join icitems d on d.itemcode=b.itemcode) "
        ' Cancelled vouchers are excluded, so printing a cancelled voucher always ends in the
        ' no-data message.
        mQuery += "where (a.iscancel is null or a.iscancel<=0) "

        mQuery = mQuery + "and a.brancode=" & sBranCode & " and a.vochtype='" & vochtype.Text & "' "
        mQuery = mQuery + "and a.vochno='" & SqlText(vochno.Text) & "' "

        Dim RsReport As DataTable = getdata(dsnCompType, dsnCompStr, mQuery)
        If RsReport.Rows.Count <= 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Data not exist for selected criteria", , Nothing)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' TabPage2 holds the search grid that Find_Now fills.
    ''' </summary>
    Private Sub cmdList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl1.SelectedTab = TabPage2
    End Sub

    ''' <summary>
    ''' Fills the search grid with one row per voucher line for this branch and type, excluding
    ''' cancelled vouchers. It narrows the rows by the account and item text boxes and sorts them by
    ''' date and then voucher number.
    ''' </summary>
    Private Sub Find_Now()
        '########DataGrid Setup
        With FindGrid.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Navy
            .ForeColor = Color.White
            .Font = New Font(FindGrid.Font, FontStyle.Bold)
            .Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With FindGrid
            .ReadOnly = True
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .CellBorderStyle = DataGridViewCellBorderStyle.Single
            .GridColor = Color.Black
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
        End With

        ' Column order matters: FindGrid_DoubleClick reads the voucher number from column 1
        ' (VoucherNo).
        mFindQuery = "select a.vochdate as Date,a.vochno as VoucherNo,"
        mFindQuery += "a.corrcode as Id,c.acctdesc as Description,"
        mFindQuery += "b.locacode,b.itemcode as ItemId,d.itemdesc as Item_Description,"
        mFindQuery += "b.qty "

        mFindQuery += "from glmast a "
        mFindQuery += "left join ictran b on b.brancode=a.brancode and b.vochtype=a.vochtype and b.vochno=a.vochno "
        mFindQuery += "left join glaccts c on c.acctcode=a.corrcode "
        mFindQuery += "left join icitems d on d.itemcode=b.itemcode "
        ' Each filter is a substring match with single quotes doubled. Example: FindAcct "O'Neil"
        ' becomes like '%O''Neil%'.
        mFindQuery += "where (a.iscancel is null or a.iscancel<=0) "
        mFindQuery = mFindQuery & "and a.brancode=" & sBranCode & " and a.vochtype='" & vochtype.Text & "' "

        If Len(Trim(FindAcct.Text)) > 0 Then
            mFindQuery = mFindQuery + "and c.acctdesc like '%" & Replace(Trim(FindAcct.Text), "'", "''") & "%' "
        End If
        ' An item filter also drops vouchers without lines, since their item description is NULL.
        If Len(Trim(FindItem.Text)) > 0 Then
            mFindQuery = mFindQuery + "and d.itemdesc like '%" & Replace(Trim(FindItem.Text), "'", "''") & "%' "
        End If
        mFindQuery += "order by a.vochdate,a.vochno "

        dtFindHelpData = getdata(dsnCompType, dsnCompStr, mFindQuery)
        FindGrid.DataSource = dtFindHelpData.DefaultView
    End Sub

    ''' <summary>
    ''' Each path into the search (entering the tab, the Find button, each keystroke in either
    ''' filter box) reruns the full query against the database.
    ''' </summary>
    Private Sub TabPage2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.Enter
        Find_Now()
    End Sub

    Private Sub FindNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindNow.Click
        Find_Now()
    End Sub

    ''' <summary>
    ''' Opens the double-clicked voucher on the main tab in browse mode; the last grid row is not
    ''' opened.
    ''' </summary>
    Private Sub FindGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindGrid.DoubleClick
        If FindGrid.SelectedRows.Count > 0 AndAlso FindGrid.SelectedRows(0).Index <> FindGrid.Rows.Count - 1 Then
            Dim selcode As String = ""
            With FindGrid
                ' Column 1 is VoucherNo from the Find_Now query.
                selcode = .SelectedRows(0).Cells(1).Value
            End With

            If Len(Trim(selcode)) <> 0 Then
                vochno.Text = selcode
                AddMode = vbEmpty
                TabControl1.SelectedTab = TabPage1
                InitReco()
            End If
        End If
    End Sub

    Private Sub FindAcct_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindAcct.TextChanged
        Find_Now()
    End Sub

    Private Sub FindItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindItem.TextChanged
        Find_Now()
    End Sub

    Private Sub ICUpdtStatusupd_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

    End Sub

    ''' <summary>
    ''' Appends a grid line numbered one past the current count, with "01" in the hidden location
    ''' column. Example: with 3 lines the new one is numbered 4. AllowUserToAddRows is False, so the
    ''' count holds no placeholder row.
    ''' </summary>
    Private Sub BAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAdd.Click
        ' Any error while adding is skipped silently; no mode check is made here.
        On Error Resume Next
        With DataGridView1
            .Rows.Add(New Object() {DataGridView1.Rows.Count + 1})
            .Rows(.Rows.Count - 1).Cells(1).Value = "01"
        End With
        On Error GoTo 0
        DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Removes the current line and recounts the total; with no current row the null reference is
    ''' skipped by On Error Resume Next.
    ''' </summary>
    Private Sub BDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDel.Click
        On Error Resume Next
        If Not DataGridView1.CurrentRow.IsNewRow Then
            DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
        End If
        On Error GoTo 0
        RefrTotal()
    End Sub

    ''' <summary>
    ''' Creates the grid's ten columns. Other methods address them by index: 0 line number, 1
    ''' location (hidden), 2 location button (hidden), 3 item code, 4 item button, 5 description, 6
    ''' serial number, 7 quantity, 8 rate (hidden), 9 amount (hidden).
    ''' </summary>
    Private Sub SetupGridView()
        '####### DataGridView1 setup #######
        Dim Col0 As New DataGridViewTextBoxColumn()
        With Col0
            .HeaderText = "#."
            .Width = 35
            .ValueType = GetType(Double)
            .ReadOnly = True
            .Frozen = False
            .Resizable = DataGridViewTriState.True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        Dim Col0b As New DataGridViewTextBoxColumn()
        With Col0b
            .HeaderText = "Material Center"
            .ValueType = GetType(String)
            .Width = 75
            .ReadOnly = False
            .Frozen = False
            .Resizable = DataGridViewTriState.True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = False
        End With
        Dim Col0c As New DataGridViewButtonColumn()
        With Col0c
            .HeaderText = ">"
            .Text = ">"
            .Width = 20
            .ReadOnly = True
            .Frozen = False
            .Resizable = DataGridViewTriState.True
            .ValueType = GetType(String)
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = False
        End With
        Dim Col1 As New DataGridViewTextBoxColumn()
        With Col1
            .HeaderText = "ItemCode"
            .ValueType = GetType(String)
            .Width = 75
            .ReadOnly = False
            .Frozen = False
            .Resizable = DataGridViewTriState.True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With
        Dim Col2 As New DataGridViewButtonColumn()
        With Col2
            .HeaderText = ">"
            .Text = ">"
            .Width = 20
            .ReadOnly = True
            .Frozen = False
            .Resizable = DataGridViewTriState.True
            .ValueType = GetType(String)
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With
        Dim Col3 As New DataGridViewTextBoxColumn()
        With Col3
            .HeaderText = "Description"
            .ValueType = GetType(String)
            .Width = 125
            .ReadOnly = True
            .Frozen = False
            .Resizable = DataGridViewTriState.True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With
        Dim Col4 As New DataGridViewTextBoxColumn()
        With Col4
            .HeaderText = "Serial No."
            .ValueType = GetType(String)
            .Width = 100
            .ReadOnly = False
            .MaxInputLength = 50
            .Frozen = False
            .Resizable = DataGridViewTriState.True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With
        Dim Col5 As New DataGridViewNumericTextBoxColumn()
        With Col5
            .HeaderText = "Quantity"
            .AllowDecimal = True
            .Width = 75
            .ReadOnly = False
            .Frozen = False
            .Resizable = DataGridViewTriState.True
            .ValueType = GetType(Decimal)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .MaxInputLength = 15
            .DefaultCellStyle.Format = "#,##0.0000"
        End With
        Dim Col6 As New DataGridViewNumericTextBoxColumn()
        With Col6
            .HeaderText = "@Rate"
            .AllowDecimal = True
            .Width = 75
            .ReadOnly = False
            .Frozen = False
            .Resizable = DataGridViewTriState.True
            .ValueType = GetType(Decimal)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .MaxInputLength = 15
            .DefaultCellStyle.Format = "#,##0.0000"
            .Visible = False
        End With
        Dim Col9 As New DataGridViewNumericTextBoxColumn()
        With Col9
            .HeaderText = "Amount"
            .AllowDecimal = True
            .Width = 75
            .ReadOnly = False
            .Frozen = False
            .Resizable = DataGridViewTriState.True
            .ValueType = GetType(Decimal)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .MaxInputLength = 15
            .DefaultCellStyle.Format = "#,##0.00"
            .Visible = False
        End With

        With DataGridView1
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            ' Columns are cleared first, so this can run on every refresh without doubling them.
            .Columns.Clear()
            .Columns.Add(Col0)
            .Columns.Add(Col0b)
            .Columns.Add(Col0c)
            .Columns.Add(Col1)
            .Columns.Add(Col2)
            .Columns.Add(Col3)
            .Columns.Add(Col4)
            .Columns.Add(Col5)
            .Columns.Add(Col6)
            .Columns.Add(Col9)
            .Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Reloads the grid from the voucher's ictran lines in tranno order, rebuilding the columns
    ''' each time.
    ''' </summary>
    Private Sub PopulateDataGridView()
        DataGridView1.Rows.Clear()
        SetupGridView()
        '####### DataGridView1 population #######
        mQuery = "Select b.tranno,b.locacode,b.itemcode,c.itemdesc,b.serialno,"
        mQuery += "b.qty,b.rate,b.amount,b.discpct,b.discamnt,b.staxpct,b.staxamnt,b.netamnt "
        mQuery += "From ictran b "
        mQuery += "left join icitems c on c.itemcode=b.itemcode "
        mQuery = mQuery & "where b.brancode=" & sBranCode & " and b.vochtype='" & vochtype.Text & "' and b.vochno='" & SqlText(vochno.Text) & "' "
        mQuery = mQuery + "order by b.tranno "
        Dim RsTemp As DataTable = getdata(dsnCompType, dsnCompStr, mQuery)
        For I As Integer = 0 To RsTemp.Rows.Count - 1
            ' Lines with no item code are skipped, so row count and total cover only item lines.
            If Not IsDBNull(RsTemp.Rows(I)("itemcode")) Then
                ' Values are listed in column order, with "" filling the two button columns (2 and
                ' 4). NULL numbers become 0 and NULL text becomes a space or "".
                Dim newRow As String() = New String() {IIf(IsDBNull(RsTemp.Rows(I)("tranno")), 0, RsTemp.Rows(I)("tranno")), _
                                                        IIf(IsDBNull(RsTemp.Rows(I)("locacode")), " ", RsTemp.Rows(I)("locacode")), "", _
                                                       IIf(IsDBNull(RsTemp.Rows(I)("itemcode")), " ", RsTemp.Rows(I)("itemcode")), "", _
                                                       IIf(IsDBNull(RsTemp.Rows(I)("itemdesc")), " ", RsTemp.Rows(I)("itemdesc")), _
                                                       IIf(IsDBNull(RsTemp.Rows(I)("serialno")), "", RsTemp.Rows(I)("serialno")), _
                                                       IIf(IsDBNull(RsTemp.Rows(I)("qty")), 0, RsTemp.Rows(I)("qty")), _
                                                       IIf(IsDBNull(RsTemp.Rows(I)("rate")), 0, RsTemp.Rows(I)("rate")), _
                                                       IIf(IsDBNull(RsTemp.Rows(I)("amount")), 0, RsTemp.Rows(I)("amount"))}
                DataGridView1.Rows.Add(newRow)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Handling this event keeps the grid from showing its default error dialog when a cell value
    ''' cannot be converted to the column type.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' In browse mode a click shows the clicked line's item description and cost price in the side
    ''' fields. In edit mode a click on a button column opens the location or item lookup and checks
    ''' the result.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If AddMode < 1 Then
            If DataGridView1.CurrentRow Is Nothing Then Exit Sub
            '############# Validating Item Code ############
            mQuery = "Select * from icitems "
            mQuery = mQuery & "where (iscancel is null or iscancel<=0) "
            ' Browse-mode lookup of the item code in column 3; cancelled items are not matched,
            ' leaving the side fields unchanged.
            mQuery = mQuery + "and itemcode='" & SqlText(DataGridView1.CurrentRow.Cells(3).Value) & "' "

            Dim RsCode As DataTable = getdata(dsnCompType, dsnCompStr, mQuery)
            mErrMessage = " "
            If RsCode.Rows.Count <= 0 Then
            ElseIf IsDBNull(RsCode.Rows(0)("itemcode")) Then
            Else

                itemdesc.Text = IIf(IsDBNull(RsCode.Rows(0)("itemdesc")), "", RsCode.Rows(0)("itemdesc"))
                cost_price.Text = Val(RsCode.Rows(0)("cost_price"))

            End If
            Exit Sub
        End If

        With DataGridView1
            If .Rows.Count >= 1 Then


                ' Column 2 is the location button: the picked code goes into column 1 and is
                ' checked against icloca.
                If .CurrentCell.ColumnIndex = 2 Then

                    DataGridView1.Item(1, .CurrentCell.RowIndex).Value = HelpShow("locacode", Me.Name, "", "locacode", "")
                    '############# Validating pkglacode ############
                    mQuery = "Select * from icloca "
                    mQuery = mQuery & "where (iscancel is null or iscancel<=0) "
                    mQuery = mQuery + "and locacode='" & SqlText(DataGridView1.CurrentRow.Cells(1).Value) & "' "

                    Dim RsCode As DataTable = getdata(dsnCompType, dsnCompStr, mQuery)
                    mErrMessage = " "
                    If RsCode.Rows.Count <= 0 Then
                        If Len(Trim(DataGridView1.CurrentRow.Cells(1).Value)) > 0 Then
                            mErrMessage = "Invalid Code, please enter a valid one!"
                            .CurrentCell.Selected = True : Beep()
                        End If
                    ElseIf IsDBNull(RsCode.Rows(0)("locacode")) Then
                        If (Len(Trim(DataGridView1.CurrentRow.Cells(1).Value)) > 0) And (e.RowIndex <> .Rows.Count - 1) Then
                            mErrMessage = "Invalid Code, please enter a valid one!"
                            .CurrentCell.Selected = True : Beep()
                        End If
                    End If

                ' Column 4 is the item button: the picked code goes into column 3. A valid item
                ' fills the description in column 5 and the side fields.
                ElseIf .CurrentCell.ColumnIndex = 4 Then
                    DataGridView1.Item(3, .CurrentCell.RowIndex).Value = HelpShow("itemcode", Me.Name, "", "itemcode", "")
                    '############# Validating Item Code ############
                    mQuery = "Select * from icitems "
                    mQuery = mQuery & "where (iscancel is null or iscancel<=0) "
                    mQuery = mQuery + "and itemcode='" & SqlText(DataGridView1.CurrentRow.Cells(3).Value) & "' "

                    Dim RsCode As DataTable = getdata(dsnCompType, dsnCompStr, mQuery)
                    mErrMessage = " "
                    If RsCode.Rows.Count <= 0 Then
                        If Len(Trim(DataGridView1.CurrentRow.Cells(3).Value)) > 0 Then
                            mErrMessage = "Invalid Code, please enter a valid one!"
                            .CurrentCell.Selected = True : Beep()
                        End If
                    ElseIf IsDBNull(RsCode.Rows(0)("itemcode")) Then
                        If (Len(Trim(DataGridView1.CurrentRow.Cells(3).Value)) > 0) And (e.RowIndex <> .Rows.Count - 1) Then
                            mErrMessage = "Invalid Code, please enter a valid one!"
                            .CurrentCell.Selected = True : Beep()
                        End If
                    Else

                        DataGridView1.CurrentRow.Cells(5).Value = IIf(IsDBNull(RsCode.Rows(0)("itemdesc")), "", RsCode.Rows(0)("itemdesc"))

                        itemdesc.Text = DataGridView1.CurrentRow.Cells(5).Value
                        cost_price.Text = Val(RsCode.Rows(0)("cost_price"))
                    End If

                End If
            End If
        End With


    End Sub

    ''' <summary>
    ''' F2 opens the lookup for the cell's column: location for column 1, item for column 3. Other
    ''' columns and browse mode are ignored.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If AddMode < 1 Then Exit Sub
        Select Case e.KeyCode
            Case Is = Keys.F2
                With DataGridView1
                    If .Rows.Count >= 1 Then
                        If .CurrentCell.ColumnIndex = 1 Then
                            DataGridView1.Item(1, .CurrentCell.RowIndex).Value = HelpShow("locacode", Me.Name, "", "locacode", "")
                        ElseIf .CurrentCell.ColumnIndex = 3 Then
                            DataGridView1.Item(3, .CurrentCell.RowIndex).Value = HelpShow("itemcode", Me.Name, "", "itemcode", "")
                        End If
                        .Focus()
                    End If
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Checks and derives values after a cell edit, only in edit mode, then recounts the total.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If AddMode < 1 Then Exit Sub
        txtMessage.Text = " "
        If (Not DataGridView1.ReadOnly) And DataGridView1.RowCount > 0 Then
            With DataGridView1
                If e.ColumnIndex = 1 Then
                    ' Typing "?" in the location cell opens the lookup instead of being checked as
                    ' a code.
                    If DataGridView1.CurrentRow.Cells(1).Value = "?" Then
                        DataGridView1.Item(1, .CurrentCell.RowIndex).Value = HelpShow("locacode", Me.Name, "", "locacode", "")
                    End If
                    '############# Validating pkglacode ############
                    mQuery = "Select * from icloca "
                    mQuery = mQuery & "where (iscancel is null or iscancel<=0) "
                    ' Unlike the button path in CellClick, this check also rejects locations
                    ' marked inactive.
                    mQuery = mQuery + "and (inactive is null or inactive<=0) "
                    mQuery = mQuery + "and locacode='" & SqlText(DataGridView1.CurrentRow.Cells(1).Value) & "' "

                    Dim RsCode As DataTable = getdata(dsnCompType, dsnCompStr, mQuery)
                    txtMessage.Text = " "
                    ' An empty code raises no message; only a non-empty code with no match is
                    ' flagged in txtMessage.
                    If RsCode.Rows.Count <= 0 Then
                        If Len(Trim(DataGridView1.CurrentRow.Cells(1).Value)) > 0 Then
                            txtMessage.Text = "Invalid Code, please enter a valid one!"
                            .CurrentCell.Selected = True : Beep()
                        End If
                    ElseIf IsDBNull(RsCode.Rows(0)("locacode")) Then
                        If (Len(Trim(DataGridView1.CurrentRow.Cells(1).Value)) > 0) And (e.RowIndex <> .Rows.Count - 1) Then
                            txtMessage.Text = "Invalid Code, please enter a valid one!"
                            .CurrentCell.Selected = True : Beep()
                        End If
                    End If
                ElseIf e.ColumnIndex = 3 Then
                    If DataGridView1.CurrentRow.Cells(3).Value = "?" Then
                        DataGridView1.Item(3, .CurrentCell.RowIndex).Value = HelpShow("itemcode", Me.Name, "", "itemcode", "")
                    End If
                    '############# Validating Item Code ############
                    mQuery = "Select a.* from icitems a "
                    mQuery = mQuery & "where (a.iscancel is null or a.iscancel<=0) "
                    ' Inactive items are rejected here as well as cancelled ones.
                    mQuery = mQuery + "and (a.inactive is null or a.inactive<=0) "
                    mQuery = mQuery + "and a.itemcode='" & SqlText(DataGridView1.CurrentRow.Cells(3).Value) & "' "

                    Dim RsCode As DataTable = getdata(dsnCompType, dsnCompStr, mQuery)
                    txtMessage.Text = " "
                    ' Description is cleared first, so an invalid code leaves no stale one.
                    DataGridView1.CurrentRow.Cells(5).Value = " "
                    If RsCode.Rows.Count <= 0 Then
                        If Len(Trim(DataGridView1.CurrentRow.Cells(3).Value)) > 0 Then
                            txtMessage.Text = "Invalid Code, please enter a valid one!"
                            .CurrentCell.Selected = True : Beep()
                        End If
                    ElseIf IsDBNull(RsCode.Rows(0)("itemcode")) Then
                        If (Len(Trim(DataGridView1.CurrentRow.Cells(3).Value)) > 0) And (e.RowIndex <> .Rows.Count - 1) Then
                            txtMessage.Text = "Invalid Code, please enter a valid one!"
                            .CurrentCell.Selected = True : Beep()
                        End If
                    Else

                        DataGridView1.CurrentRow.Cells(5).Value = IIf(IsDBNull(RsCode.Rows(0)("ItemDesc")), "", RsCode.Rows(0)("ItemDesc"))

                        itemdesc.Text = DataGridView1.CurrentRow.Cells(5).Value
                        cost_price.Text = Val(RsCode.Rows(0)("cost_price"))
                    End If
                ElseIf e.ColumnIndex = 7 Then
                    ' Amount is quantity times rate rounded to 2 places. Example: 2.5 at 3.3333
                    ' gives 8.33325, stored as 8.33.
                    DataGridView1.CurrentRow.Cells(9).Value = Math.Round(Val(DataGridView1.CurrentRow.Cells(7).Value) * Val(DataGridView1.CurrentRow.Cells(8).Value), 2)
                ElseIf e.ColumnIndex = 8 Then
                    DataGridView1.CurrentRow.Cells(9).Value = Math.Round(Val(DataGridView1.CurrentRow.Cells(7).Value) * Val(DataGridView1.CurrentRow.Cells(8).Value), 2)
                ElseIf e.ColumnIndex = 9 Then
                End If
            End With
        End If
        ' Runs after every edit-mode cell edit, so the total follows quantity changes immediately.
        RefrTotal()
    End Sub

    ''' <summary>
    ''' Keeps the total in step when a row is deleted through the grid.
    ''' </summary>
    Private Sub DataGridView1_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DataGridView1.UserDeletedRow
        RefrTotal()
    End Sub

    ''' <summary>
    ''' Sums column 7 (quantity) into tqty and counts rows into mtranno. Example: lines of 3 and 4.5
    ''' give tqty 7.5 and mtranno 2. Val reads a blank or non-numeric cell as 0.
    ''' </summary>
    Private Sub RefrTotal()
        ' Any error while reading cells is skipped, leaving the partial total.
        On Error Resume Next

        tqty.Text = 0
        mtranno = 0
        For I As Integer = 0 To DataGridView1.Rows.Count - 1
            mtranno = mtranno + 1
            tqty.Text = Val(tqty.Text) + Val(DataGridView1.Rows(I).Cells(7).Value)
        Next

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Destination codes passed to RefrPrnt: 2 here, 1 for preview, 3 for the third preview button.
    ''' </summary>
    Private Sub cmdPrnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefrPrnt(2)
    End Sub

    Private Sub cmdPrvw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefrPrnt(1)
    End Sub

    Private Sub cmdPrvw3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefrPrnt(3)
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub Panel4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint

    End Sub

    ''' <summary>
    ''' Stamps who marked the voucher returned and when, and clears both when unticked. The
    ''' browse-mode exit matters because RefrForm sets Checked while loading, which would otherwise
    ''' overwrite the stored user and date.
    ''' </summary>
    Private Sub gpassreturned_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gpassreturned.CheckedChanged
        If AddMode < 1 Then Exit Sub
        If gpassreturned.Checked Then
            gpassretuser.Text = sUserId
            ' Now() becomes text in the system's default date-time format, and cmdsav_Click writes
            ' that text to returndate unchanged.
            returndate.Text = Now()
        Else
            gpassretuser.Text = ""
            returndate.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Escapes a value for use inside a quoted MySQL string literal; Nothing or DBNull become "".
    ''' vochno, corrcode and grid codes pass through it, while Find_Now doubles quotes itself.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(value))
    End Function
End Class
