Imports MySql.Data.MySqlClient

''' <summary>
''' Session values that the screens read, set once by Sub Main, and the data access that runs the
''' screens' SQL on the company database (MySQL dialect, served by MariaDB through MySql.Data).
''' </summary>
Module GlobalModule
    Public sMenudesc, sCompName, sUserId, sFormpara, sAccess, sStartupPath, sLinkDoc, sBranCode As String
    Public sCompaddr, sComptelno, sCompemailid, sCompgstno, sCompntnno As String
    Public sDtFormatMMM As String = "dd/MMM/yyyy"
    Public mdatefm, mdateto As Date
    ' dsnCompType names the kind of server; MySQL is the only kind served, so the data access
    ' functions take it and do not branch on it.
    Public dsnCompType As String = "MYSQL"
    Public dsnCompStr As String

    ''' <summary>
    ''' Runs a query and returns its rows. Values in params bind to @p0, @p1, … in the SQL.
    ''' </summary>
    Public Function getdata(ByVal dbType As String, ByVal connStr As String, ByVal sql As String, ByVal ParamArray params() As Object) As DataTable
        Dim dt As New DataTable
        Using cn As New MySqlConnection(connStr), da As New MySqlDataAdapter(sql, cn)
            For i As Integer = 0 To params.Length - 1
                da.SelectCommand.Parameters.AddWithValue("@p" & i, params(i))
            Next
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' The same as getdata, with a leading column rowid numbering the rows from 1.
    ''' </summary>
    Public Function getdataseq(ByVal dbType As String, ByVal connStr As String, ByVal sql As String) As DataTable
        Dim dt As DataTable = getdata(dbType, connStr, sql)
        dt.Columns.Add("rowid", GetType(Integer)).SetOrdinal(0)
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("rowid") = i + 1
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Runs a statement; returns "" on success, else the error text.
    ''' </summary>
    Public Function exec_sql(ByVal dbType As String, ByVal connStr As String, ByVal sql As String) As String
        Try
            Using cn As New MySqlConnection(connStr), cmd As New MySqlCommand(sql, cn)
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
End Module
