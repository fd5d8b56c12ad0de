Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Viewer for the AMC due list, the stock value, the AMC customers and the supplier statement;
''' stampingremainder also puts its own re-stamping report in CrystalReportViewer1.
''' Each method takes the rows its caller built and hands them to the report table of the
''' typed DataSet stamp whose columns they carry, then shows the report.
''' </summary>
Public Class puraccntprint

    Public Sub amcduelistprint(ByVal dt As DataTable)
        ShowReport(dt, "Amcduelist")
    End Sub

    Public Sub stockvalue(ByVal dt As DataTable)
        ShowReport(dt, "Stockvalue")
    End Sub

    Public Sub amccustomerprint(ByVal dt As DataTable)
        ShowReport(dt, "Amc")
    End Sub

    Public Sub PURCHASEPRINT(ByVal dt As DataTable)
        ShowReport(dt, "Purchaseaccount")
    End Sub

    Private Sub ShowReport(ByVal dt As DataTable, ByVal tableName As String)
        Dim report As New ReportDocument
        report.Database.Tables(tableName).SetDataSource(dt)
        Me.CrystalReportViewer1.ReportSource = report
        Me.CrystalReportViewer1.RefreshReport()
    End Sub
End Class
