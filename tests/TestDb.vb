Imports MySql.Data.MySqlClient

''' <summary>
''' Loads the shipped schema into a fresh test database, fills it, and points the session at it.
''' </summary>
Module TestDb
    ''' <summary>
    ''' Points at the local test server. Reset drops the database name from this string so that it
    ''' can connect before the database exists.
    ''' </summary>
    Public Const ConnStr As String = "Server=localhost;Database=enadb2000test;Uid=pelvenia;Pwd=pelvenia;SslMode=None"

    ''' <summary>
    ''' Each call drops the test database and rebuilds it from schema.sql, which must be copied
    ''' beside the test binaries, so every test starts from the same rows. access becomes sAccess,
    ''' and a test passes a different string to see the edit button locked.
    ''' </summary>
    Public Sub Reset(Optional ByVal access As String = "1111")
        Using cn As New MySqlConnection(ConnStr.Replace("Database=enadb2000test;", ""))
            cn.Open()
            ' The seed covers each case the screens tell apart: an unreturned and a returned pass,
            ' a cancelled one, a non-returnable one, one in branch 2, a GRN sharing its number
            ' with a GDN, and two GP vouchers, of which 000002 is the latest.
            Dim sql As String = "drop database if exists enadb2000test; create database enadb2000test; use enadb2000test;" &
                IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")) & "
                insert into glaccts values ('C001','Acme Traders','1 Main St','555','S1',2,0,null),('V002','Best Supplies','2 Side St','556','S2',2,0,null);
                insert into icitems values ('IT01','Drill Machine','PCS','1',1500,0,null),('IT02','Ladder','PCS','1',300,0,null);
                insert into icloca values ('01','Main Store',0,null);
                insert into glmast (brancode,vochtype,vochno,vochdate,corrcode,refno,remarks,gpasstype,gpassuser,returnable,gpstatus,gpassreturned,iscancel) values
                 (1,'GDN','000001','2026-12-01','C001','PO-11','for repair','O','Ali',1,0,0,null),
                 (1,'GRN','000001','2026-12-02','V002','PO-12','on loan','I','Sam',1,0,0,0),
                 (1,'GDN','000002','2026-12-03','C001','PO-13','demo unit','O','Ali',1,1,1,null),
                 (1,'GDN','000003','2026-12-04','C001','PO-14','cancelled','O','Ali',1,0,0,1),
                 (1,'GDN','000004','2026-12-05','C001','PO-15','not returnable','O','Ali',0,0,0,null),
                 (2,'GDN','000005','2026-12-06','C001','PO-16','other branch','O','Ali',1,0,0,null),
                 (1,'GP','000001','2026-12-07','V002','PO-17','pass one','I','Ali',1,0,0,null),
                 (1,'GP','000002','2026-12-08','C001','PO-18','pass two','O','Ali',1,0,0,null);
                update glmast set gpassretuser='ali', returndate='03/12/2026 10:00' where vochtype='GDN' and vochno='000002';
                insert into ictran (brancode,vochtype,vochno,tranno,locacode,itemcode,serialno,qty,rate,amount) values
                 (1,'GDN','000001',1,'01','IT01','SN1',2,1500,3000),(1,'GDN','000001',2,'01','IT02','',3,300,900),
                 (1,'GRN','000001',1,'01','IT02','',4,300,1200),(1,'GDN','000002',1,'01','IT01','SN9',1,1500,1500),
                 (1,'GDN','000003',1,'01','IT01','',7,0,0),(1,'GDN','000004',1,'01','IT01','',8,0,0),
                 (2,'GDN','000005',1,'01','IT01','',9,0,0),(1,'GP','000002',1,'01','IT02','',6,0,0);"
            ' MySqlScript runs the whole text statement by statement over the open connection.
            Call New MySqlScript(cn, sql).Execute()
        End Using
        ' These are set after the reload so that the screens query the fresh database as branch 1
        ' and as user tester, the values the tests expect in listings, reports and return stamps.
        dsnCompStr = ConnStr
        sBranCode = "1" : sUserId = "tester" : sAccess = access : sLinkDoc = ""
        sCompName = "Test Co" : sMenudesc = "Gate Pass Status"
    End Sub
End Module
