' Shows a Crystal report of the latest bill. The caller sets TrnType before the form loads: "8"
' prints from All_Bill_Master, and any other value prints from All_Bill_Master1 with its own
' report. The report is disposed when the form closes.
Imports System.Data.SqlClient
Public Class Spares_Print
    Dim con As New connectionclass
    Dim se As New machinesalesentryclass
    Dim lmo As New lmomasterclass
    Dim oe As New otherexpensesclass
    Dim bank As New bankdetailsclass
    Dim sun As New sundryclass
    Dim ch As New customerhistoryclass
    Dim co As New companyregisteration
    Dim cs As New customersearchingclass

    Public TrnType As String

    Public Sub Sales8Print()
        Dim scon As New connectionclass
        Dim rptdocument As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim da As New SqlDataAdapter
        Dim dt As New DataTable
        Dim cmdstr As String
        ' The IN subquery returns every row that shares the largest Bill_No, not just one row.
        cmdstr = "select * from All_Bill_Master where Bill_No in (select max(Bill_No) from All_Bill_Master)"
        da = New SqlDataAdapter(cmdstr, scon.sqlcon)
        da.Fill(dt)


        rptdocument = New sparesform8withoutbranch
        ' Only the report's first table is given data.
        rptdocument.Database.Tables(0).SetDataSource(dt)

        CrystalReportViewer1.ReportSource = rptdocument
        CrystalReportViewer1.RefreshReport()
    End Sub

    Private Sub Spares_Print_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TrnType is compared as text, so any other value, including Nothing, goes to
        ' Sales8BPrint.
        If TrnType = "8" Then
            Sales8Print()
        Else
            Sales8BPrint()
        End If
    End Sub

    Private Sub Spares_Print_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' TryCast gives Nothing when no report was set, and the check below then skips the
        ' cleanup.
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        ' The viewer is detached before the report is closed and disposed.
        CrystalReportViewer1.ReportSource = Nothing
        If rpt IsNot Nothing Then
            rpt.Close()
            rpt.Dispose()
        End If
    End Sub

    Public Sub Sales8BPrint()
        Dim scon As New connectionclass
        Dim rptdocument As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim da As New SqlDataAdapter
        Dim dt As New DataTable
        Dim cmdstr As String
        ' This is the same latest-bill query as Sales8Print, run against All_Bill_Master1.
        cmdstr = "select * from All_Bill_Master1 where Bill_No in (select max(Bill_No) from All_Bill_Master1)"
        da = New SqlDataAdapter(cmdstr, scon.sqlcon)
        da.Fill(dt)


        rptdocument = New sparesform8bwithoutbranch
        rptdocument.Database.Tables(0).SetDataSource(dt)

        CrystalReportViewer1.ReportSource = rptdocument
        CrystalReportViewer1.RefreshReport()
    End Sub

End Class
