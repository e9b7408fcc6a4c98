' A Windows form hosting a Crystal Reports viewer: loading it enables the viewer's toolbar,
' paging, zoom, close, tooltips, status bar and drill-down, then calls CallReport. Enter in text
' and combo boxes acts as Tab.
Imports CrystalDecisions.CrystalReports.Engine
Imports MySql.Data.MySqlClient

Public Class ShowCrystal
    Dim misErrors As VariantType
    Dim mQuery, mErrMessage As String

#Region "Crystal"
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' The key comes from the message's WParam rather than keyData, so modifier keys are not
        ' part of it.
        Dim key As Keys = CType(msg.WParam.ToInt32(), Keys)
        Select Case key
            Case Keys.Enter
                ' Matching the exact runtime type name means controls derived from TextBox or
                ' ComboBox keep normal Enter handling.
                Select Case Me.ActiveControl.GetType.Name.Trim.ToUpper
                    Case "TextBox".ToUpper
                        SendKeys.Send("{tab}")
                        ' True marks Enter as handled once the Tab is sent.
                        Return True
                    Case "ComboBox".ToUpper
                        SendKeys.Send("{tab}")
                        Return True
                    Case Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                End Select
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function

    Private Sub ShowReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CrystalReportViewer1.ShowGotoPageButton = True
        CrystalReportViewer1.DisplayToolbar = True
        CrystalReportViewer1.EnableToolTips = True
        CrystalReportViewer1.DisplayStatusBar = True
        CrystalReportViewer1.ShowZoomButton = True
        CrystalReportViewer1.EnableDrillDown = True
        CrystalReportViewer1.ShowCloseButton = True
        CallReport()
    End Sub

    Private Sub CallReport()

    End Sub

    Private Sub ShowReport_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Restores the default cursor when the form is disposed.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ShowReport_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub
#End Region

End Class
