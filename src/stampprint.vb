Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Viewer for the stamped stock.
''' Each method takes the rows its caller built and hands them to the report table of the
''' typed DataSet stamp whose columns they carry, then shows the report.
''' </summary>
Public Class stampprint

    Public Sub stamptable(ByVal dt As DataTable)
        ShowReport(dt, "stampstock")
    End Sub

    Private Sub ShowReport(ByVal dt As DataTable, ByVal tableName As String)
        Dim report As New ReportDocument
        report.Database.Tables(tableName).SetDataSource(dt)
        Me.CrystalReportViewer1.ReportSource = report
        Me.CrystalReportViewer1.RefreshReport()
    End Sub
End Class
