''' <summary>
''' HelpShow turns a field key into a lookup definition and opens a FindWind dialog for it. The
''' definition is a caption, column widths, a select list, filter conditions, a sort column and the
''' finished SQL text in sHelpRSet. All of it is held in the module's public fields. Each call
''' resets those fields, fills them from the matching Select Case branch, and then shows the dialog
''' modally. After the dialog closes, sHelpSele and sHelpText decide what is returned. Because the
''' state is module-wide and the dialog is modal, one lookup runs at a time, and a key with no
''' branch skips the dialog entirely.
''' </summary>
Module HelpModule
    Dim mQuery As String = ""
    ''' <summary>
    ''' Reset to False at the start of each call and read only after the dialog closes, to choose
    ''' between sHelpText and currValu.
    ''' </summary>
    Public sHelpSele As Boolean
    ''' <summary>
    ''' Set True only inside a matching Case, so it decides whether the dialog is shown at all for
    ''' this call.
    ''' </summary>
    Public sHelpExst As Boolean
    ''' <summary>
    ''' Holds the value returned when sHelpSele is True; reset to "" per call so a previous pick
    ''' cannot leak into this one.
    ''' </summary>
    Public sHelpText As String
    ''' <summary>
    ''' sHelpCapt starts as the upper-cased key and is overwritten with a "Find : …" caption when a
    ''' branch matches; sHelpRSet holds the complete SQL text and is reset to "" per call.
    ''' </summary>
    Public sHelpCapt, sHelpRSet, sshelptext As Object
    ''' <summary>
    ''' Comma-separated widths with a trailing comma, e.g. "20,60," for two columns or "20,50,20,"
    ''' for the three-column STUDCODE list; not reset per call, so each branch must set it.
    ''' </summary>
    Public sHelpColWidth As String
    ''' <summary>
    ''' Zero-based positions in the select list; every branch uses 0 for the code and 1 for the
    ''' description, matching the order of the columns in sHelpQuery.
    ''' </summary>
    Public sHelpCol, sHelpDescCol As Integer
    ''' <summary>
    ''' sHelpQuery, sHelpCond1, sHelpCond2 and sHelpOrder are the pieces sHelpRSet is built from.
    ''' Only Cond1, Cond2 and Query2 are cleared per call, so sHelpQuery and sHelpOrder keep the
    ''' last matching call's text when a key matches nothing.
    ''' </summary>
    Public sHelpQuery, sHelpCond1, sHelpCond2, sHelpQuery2, sHelpOrder As String
    ''' <summary>
    ''' Keeps currValu exactly as passed, even when a branch later clears the local currValu, as
    ''' VOCHNO does.
    ''' </summary>
    Public sHelpCurrValu As Object
    ''' <summary>
    ''' In every branch this names the same column as sHelpOrder, the description column.
    ''' </summary>
    Public sHelpColName As String
    ''' <summary>
    ''' Copied from the retuCol argument at the start of each call; HelpShow itself never reads it
    ''' back.
    ''' </summary>
    Public sHelpRetuCol As String
    ' Values that sHelpRSet binds as @p0, @p1, …; a case that needs none leaves it empty.
    Public sHelpParm As Object() = {}
    ''' <summary>
    ''' memVar picks the branch, currValu is the fallback result, and chkval is consulted only by
    ''' CLINICCODE. progName is upper-cased but not used afterwards, and retuCol is passed on
    ''' through sHelpRetuCol.
    ''' </summary>
    Public Function HelpShow(ByVal memVar As String, ByVal progName As String, ByVal currValu As String, ByVal retuCol As String, Optional ByVal chkval As String = "") As String
        Dim helpFnd As FindWind
        ' Upper-casing makes the key match case-insensitively, so "acctcode" reaches Case
        ' "ACCTCODE".
        memVar = UCase(memVar)
        progName = UCase(progName)
        ' This reset has to come before the Select; otherwise an unmatched key could return
        ' sHelpText from an earlier pick, because sHelpSele would still be True.
        sHelpSele = False : sHelpText = "" : sHelpExst = False
        sHelpCapt = memVar : sHelpRSet = "" : sHelpCurrValu = currValu
        sHelpCol = 0 : sHelpRetuCol = retuCol : sHelpCond1 = "" : sHelpCond2 = "" : sHelpQuery2 = ""
        ' A fresh empty array, so branches without @p placeholders never carry the voucher type
        ' and branch that VOCHNO placed here.
        sHelpParm = {}
        '==================== Initialising the HELP SQl Queries ======================================================================
        If sHelpExst = False Then
            Select Case memVar
                ' Every branch follows the same pattern. For SMDISCCODE, sHelpRSet becomes "select
                ' disccode,discdesc from smdischead where (iscancel is null or iscancel<=0)
                ' order by discdesc". The empty sHelpCond2 leaves extra spaces before "order by",
                ' which SQL ignores.
                Case "SMDISCCODE"
                    sHelpCapt = "Find : Discount Heads"
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select disccode,discdesc from smdischead "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) " : sHelpCond2 = ""
                    sHelpOrder = "discdesc" : sHelpColName = "discdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "HMDISCCODE"
                    sHelpCapt = "Find : Discount Heads"
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select disccode,discdesc from HMDiscHead "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) " : sHelpCond2 = ""
                    sHelpOrder = "discdesc" : sHelpColName = "discdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                ' DEPRCODE, PRTYCODE, CUSTCODE, VENDCODE, ACCTCODE, CASHCODE, BANKCODE, PETTYCASH
                ' and SHARECODE all build the same glaccts query, limited to rows that are not
                ' cancelled, not inactive and have ctrldetl=2; only the caption differs.
                Case "DEPRCODE"
                    sHelpCapt = "Find : Depreciation Heads"
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select acctcode,acctdesc from glaccts "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and (inactive is null or inactive<=0) and ctrldetl=2 " : sHelpCond2 = ""
                    sHelpOrder = "acctdesc" : sHelpColName = "acctdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "PATCODE"
                    sHelpCapt = "Find : Patients "
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    ' Three columns are selected here. The alias renames opdate in the result set,
                    ' while the code and name stay at positions 0 and 1.
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select vochno,patientname,opdate as OperationDate from HMMast "
                    ' Only HMMast rows of voucher type HMEYECA that are not cancelled are listed,
                    ' sorted by patient name.
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and vochtype='HMEYECA' " : sHelpCond2 = ""
                    sHelpOrder = "patientname" : sHelpColName = "patientname"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                ' Unlike CLINICCODE, this branch applies no service-type or name filter, so every
                ' clinic that is not cancelled is listed.
                Case "CLINICCODE1"
                    sHelpCapt = "Find : Clinics "
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select cliniccode,clinicdesc from HMClinics "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) " : sHelpCond2 = ""
                    sHelpOrder = "clinicdesc" : sHelpColName = "clinicdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "CLINICCODE"
                    sHelpCapt = "Find : Clinics "
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select cliniccode,clinicdesc from HMClinics "
                    ' chkval "HMDISPR" limits the list to OPD clinics whose description contains
                    ' DISPENSARY. Any other value, including the default "", falls to the Else and
                    ' lists OPD clinics whose description contains EYE.
                    If chkval = "HMDISPR" Then
                        sHelpCond1 = "(iscancel is null or iscancel<=0) and servtype='OPD' and clinicdesc like '%DISPENSARY%' " : sHelpCond2 = ""
                    Else
                        sHelpCond1 = "(iscancel is null or iscancel<=0) and servtype='OPD' and clinicdesc like '%EYE%' " : sHelpCond2 = ""
                    End If
                    sHelpOrder = "clinicdesc" : sHelpColName = "clinicdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "PROCCODE"
                    sHelpCapt = "Find : Procedures "
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    ' The third selected column carries the procedure amount; code and name remain
                    ' at positions 0 and 1.
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select vochno,procname,procamnt from HMProcMast "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and vochtype='PROC' " : sHelpCond2 = ""
                    sHelpOrder = "procname" : sHelpColName = "procname"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                ' Same name filter as the HMDISPR path of CLINICCODE, but without servtype='OPD',
                ' so dispensary clinics of any service type appear.
                Case "DISPENSARY"
                    sHelpCapt = "Find : Clinics "
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select cliniccode,clinicdesc from HMClinics "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and clinicdesc like '%DISPENSARY%' " : sHelpCond2 = ""
                    sHelpOrder = "clinicdesc" : sHelpColName = "clinicdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                ' Same as the eye path of CLINICCODE minus the servtype='OPD' condition.
                Case "EYECLINIC"
                    sHelpCapt = "Find : Clinics "
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select cliniccode,clinicdesc from HMClinics "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and clinicdesc like '%EYE%' " : sHelpCond2 = ""
                    sHelpOrder = "clinicdesc" : sHelpColName = "clinicdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "SUBCODE"
                    sHelpCapt = "Find : Sub Codes "
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select subcode,subdesc from SMSubAcct "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) " : sHelpCond2 = ""
                    sHelpOrder = "subdesc" : sHelpColName = "subdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder


                Case "CONSCODE"
                    sHelpCapt = "Find : Consultants "
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select conscode,consdesc from HMConsultants "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) " : sHelpCond2 = ""
                    sHelpOrder = "consdesc" : sHelpColName = "consdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "SERVCODE"
                    sHelpCapt = "Find : Services "
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select servcode,servdesc from HMServices "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) " : sHelpCond2 = ""
                    sHelpOrder = "servdesc" : sHelpColName = "servdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "COLLCODE"
                    sHelpCapt = "Find : Collection Heads "
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select collcode,colldesc from HMColl "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) " : sHelpCond2 = ""
                    sHelpOrder = "colldesc" : sHelpColName = "colldesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                ' Reads SMAccts rather than glaccts. The filter checks only iscancel and
                ' ctrldetl=2, with no inactive test, and the three widths line up with the three
                ' selected columns.
                Case "STUDCODE"
                    sHelpCapt = "Find : Students "
                    sHelpExst = True
                    sHelpColWidth = "20,50,20,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select acctcode,acctdesc,grnno from SMAccts "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and ctrldetl=2 " : sHelpCond2 = ""
                    sHelpOrder = "acctdesc" : sHelpColName = "acctdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "PCTRCODE"
                    sHelpCapt = "Find : Profit Centers "
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select pctrcode,pctrdesc from glprofctrs "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) " : sHelpCond2 = ""
                    sHelpOrder = "pctrdesc" : sHelpColName = "pctrdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "CCTRCODE"
                    sHelpCapt = "Find : Cost Centers "
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select cctrcode,cctrdesc from glcostctrs "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) " : sHelpCond2 = ""
                    sHelpOrder = "cctrdesc" : sHelpColName = "cctrdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "PRTYCODE"
                    sHelpCapt = "Find : Parties"
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select acctcode,acctdesc from glaccts "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and (inactive is null or inactive<=0) and ctrldetl=2 " : sHelpCond2 = ""
                    sHelpOrder = "acctdesc" : sHelpColName = "acctdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "CUSTCODE"
                    sHelpCapt = "Find : Customers"
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select acctcode,acctdesc from glaccts "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and (inactive is null or inactive<=0) and ctrldetl=2 " : sHelpCond2 = ""
                    sHelpOrder = "acctdesc" : sHelpColName = "acctdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "VENDCODE"
                    sHelpCapt = "Find : Vendors"
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select acctcode,acctdesc from glaccts "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and (inactive is null or inactive<=0) and ctrldetl=2 " : sHelpCond2 = ""
                    sHelpOrder = "acctdesc" : sHelpColName = "acctdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "ACCTCODE"
                    sHelpCapt = "Find : Accounts"
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select acctcode,acctdesc from glaccts "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and (inactive is null or inactive<=0) and ctrldetl=2 " : sHelpCond2 = ""
                    sHelpOrder = "acctdesc" : sHelpColName = "acctdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "CASHCODE"
                    sHelpCapt = "Find : Cash Accounts"
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select acctcode,acctdesc from glaccts "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and (inactive is null or inactive<=0) and ctrldetl=2 " : sHelpCond2 = ""
                    sHelpOrder = "acctdesc" : sHelpColName = "acctdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "BANKCODE"
                    sHelpCapt = "Find : Bank Accounts"
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select acctcode,acctdesc from glaccts "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and (inactive is null or inactive<=0) and ctrldetl=2 " : sHelpCond2 = ""
                    sHelpOrder = "acctdesc" : sHelpColName = "acctdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "PETTYCASH"
                    sHelpCapt = "Find : PETTYCASH Accounts"
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select acctcode,acctdesc from glaccts "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and (inactive is null or inactive<=0) and ctrldetl=2 " : sHelpCond2 = ""
                    sHelpOrder = "acctdesc" : sHelpColName = "acctdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "DEPTCODE"
                    sHelpCapt = "Find : Departments"
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select deptcode,deptdesc from icdept "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) " : sHelpCond2 = ""
                    sHelpOrder = "deptdesc" : sHelpColName = "deptdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "LOCACODE"
                    sHelpCapt = "Find : Locations"
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select locacode,locadesc from icloca "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) " : sHelpCond2 = ""
                    sHelpOrder = "locadesc" : sHelpColName = "locadesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "ITEMCODE"
                    sHelpCapt = "Find : Items"
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select itemcode,itemdesc from icitems "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) " : sHelpCond2 = ""
                    sHelpOrder = "itemdesc" : sHelpColName = "itemdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "VOCHNO"
                    sHelpCapt = "Find : Vouchers"
                    sHelpExst = True
                    sHelpColWidth = "20,20,50,"
                    ' currValu carries the voucher type, not a code; it and the branch are bound
                    ' as parameters, and nothing picked then gives back "" so Find keeps its voucher.
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select vochno,vochdate,corrcode from glmast "
                    ' The placeholders stay in the text of sHelpRSet. Their values travel
                    ' separately in sHelpParm, so whatever runs sHelpRSet must bind that array as
                    ' well.
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and vochtype=@p0 and brancode=@p1 " : sHelpCond2 = ""
                    ' Array position fixes the binding: index 0 supplies @p0, the voucher type,
                    ' and index 1 supplies @p1, sBranCode. currValu is cleared only after it has
                    ' been copied into the array, and sHelpCurrValu set at the start of the call
                    ' still holds the type.
                    sHelpParm = {currValu, sBranCode} : currValu = ""
                    sHelpOrder = "vochno" : sHelpColName = "vochno"
                    ' Sorting by vochno lists vouchers in number order instead of by description,
                    ' unlike the other branches.
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder

                Case "SHARECODE"
                    sHelpCapt = "Find : Consultant Shares"
                    sHelpExst = True
                    sHelpColWidth = "20,60,"
                    sHelpCol = 0 : sHelpDescCol = 1 : sHelpQuery = "select acctcode,acctdesc from glaccts "
                    sHelpCond1 = "(iscancel is null or iscancel<=0) and (inactive is null or inactive<=0) and ctrldetl=2 " : sHelpCond2 = ""
                    sHelpOrder = "acctdesc" : sHelpColName = "acctdesc"
                    sHelpRSet = sHelpQuery + "where " + sHelpCond1 + " " + sHelpCond2 + " order by " + sHelpOrder
            End Select
        End If
        ' Only a matched branch reaches here. ShowDialog blocks until the form closes, so the
        ' sHelpSele test below sees the state left at close, and Dispose then releases the form
        ' before the result is read.
        If sHelpExst = True Then
            helpFnd = New FindWind : helpFnd.ShowDialog() : helpFnd.Dispose()
        End If
        ' A pick returns sHelpText; anything else returns currValu unchanged. That covers a dialog
        ' closed without a pick and a field name with no matching case.
        If sHelpSele = True Then : HelpShow = sHelpText : Else : HelpShow = currValu : End If
    End Function
End Module
