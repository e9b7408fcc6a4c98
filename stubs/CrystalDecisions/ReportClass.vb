' Stand-in for the Crystal Reports engine (a renderer, not rebuilt here; see README.md). A report
' keeps the rows and the parameter values that the program hands it and gives them back as plain
' text lines, which the stand-in viewer shows and prints.
Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ReportClass
        Private mData As DataTable
        Private ReadOnly mParams As New SortedDictionary(Of Integer, Object)

        Public Sub SetDataSource(ByVal dataSource As DataTable)
            mData = dataSource
        End Sub

        Public Sub SetParameterValue(ByVal index As Integer, ByVal value As Object)
            mParams(index) = value
        End Sub

        ''' <summary>The layout's name, the parameter values in index order, then one line a data row.</summary>
        Friend Function TextLines() As List(Of String)
            Dim lines As New List(Of String) From {Me.GetType().Name}
            For Each p In mParams.Values
                lines.Add(Convert.ToString(p))
            Next
            If mData Is Nothing Then Return lines
            lines.Add(String.Join(" | ", mData.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
            For Each row As DataRow In mData.Rows
                lines.Add(String.Join(" | ", row.ItemArray.Select(Function(v) Convert.ToString(v))))
            Next
            Return lines
        End Function
    End Class
End Namespace
