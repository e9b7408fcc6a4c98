' Stand-in for the Crystal Reports viewer control (a renderer, not rebuilt here; see README.md).
' It shows the report's text lines in a read-only box; PrintReport, standing in for the printer,
' writes the same lines to standard output. The display options are kept and otherwise ignored.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms
    Public Enum ToolPanelViewType
        None
        GroupTree
        ParameterPanel
    End Enum

    Public Class CrystalReportViewer
        Inherits UserControl
        Private ReadOnly mPage As New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False,
            .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 9)}
        Private mReport As ReportClass

        Public Property ActiveViewIndex As Integer
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String
        Public Property ToolPanelView As ToolPanelViewType
        Public Property ShowGotoPageButton As Boolean
        Public Property DisplayToolbar As Boolean
        Public Property EnableToolTips As Boolean
        Public Property DisplayStatusBar As Boolean
        Public Property ShowZoomButton As Boolean
        Public Property EnableDrillDown As Boolean
        Public Property ShowCloseButton As Boolean

        Public Sub New()
            Controls.Add(mPage)
        End Sub

        Public Property ReportSource As Object
            Get
                Return mReport
            End Get
            Set(ByVal value As Object)
                mReport = value
                mPage.Lines = mReport.TextLines().ToArray()
            End Set
        End Property

        Public Sub PrintReport()
            For Each line In mReport.TextLines()
                Console.WriteLine(line)
            Next
        End Sub
    End Class
End Namespace
