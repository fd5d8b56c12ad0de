Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Viewer for the machine lists: purchase and sales returns, customer machines, spares stock
''' transfers, warranty customers, purchase and sales searches.
''' Each method takes the rows its caller built and hands them to the report table of the
''' typed DataSet stamp whose columns they carry, then shows the report.
''' </summary>
Public Class custmachine

    Public Sub purchasereturnprint(ByVal dt As DataTable)
        ShowReport(dt, "purchasereturn")
    End Sub

    Public Sub custmachinedetaills(ByVal dt As DataTable)
        ShowReport(dt, "machine")
    End Sub

    Public Sub salesreturnprint(ByVal dt As DataTable)
        ShowReport(dt, "Salesreturn")
    End Sub

    Public Sub Sparestocktransfer(ByVal dt As DataTable)
        ShowReport(dt, "stktrnfr")
    End Sub

    Public Sub warantycustomerprint(ByVal dt As DataTable)
        ShowReport(dt, "Waranty")
    End Sub

    Public Sub rptpurchase(ByVal dt As DataTable)
        ShowReport(dt, "purchasesearch")
    End Sub

    Public Sub rptsalessearch(ByVal dt As DataTable)
        ShowReport(dt, "salessearch")
    End Sub

    Protected Sub ShowReport(ByVal dt As DataTable, ByVal tableName As String)
        Dim report As New ReportDocument
        report.Database.Tables(tableName).SetDataSource(dt)
        Me.CrystalReportViewer1.ReportSource = report
        Me.CrystalReportViewer1.RefreshReport()
    End Sub
End Class
