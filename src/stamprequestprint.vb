' Shows a Crystal report of the rows in stampingRequestBillmaster. TrnType must be set before the
' form loads, because the Load handler uses it to pick the report class: ManuFact, Dealer,
' DueList, or otherwise a plain ReportDocument. The loaded table becomes the data source of the
' report's first table, and the report is then shown in CrystalReportViewer1. When the form
' closes, the report is taken off the viewer and released.
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Public Class stamprequestprint
    Dim con As New connectionclass
    Public TrnType As String


    Private Sub stamprequestprint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim da As SqlDataAdapter
        Dim dt1 As New DataTable


        Dim str As String
        Dim report As ReportDocument
        da = New SqlDataAdapter
        str = "select * from stampingRequestBillmaster "
        da = New SqlDataAdapter(str, con.sqlcon)
        dt1 = New DataTable
        ' The adapter opens the closed connection for Fill and closes it again afterwards.
        da.Fill(dt1)


        ' The comparisons are exact and case-sensitive, so any other spelling falls through to the
        ' plain ReportDocument.
        If TrnType = "ManuFact" Then
            report = New stampingrequestreportManuFact
        ElseIf TrnType = "Dealer" Then
            report = New stampingrequestreportDealer
        ElseIf TrnType = "DueList" Then
            report = New stampingrequestreport
        Else
            report = New ReportDocument
        End If


        ' Only the first table of the report receives data, and it gets every column and row read
        ' above.
        report.Database.Tables(0).SetDataSource(dt1)
        Me.CrystalReportViewer1.ReportSource = report 'send the report to viewer.
        Me.CrystalReportViewer1.RefreshReport() 'show it



    End Sub

    Private Sub stamprequestprint_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim shown As ReportDocument = TryCast(Me.CrystalReportViewer1.ReportSource, ReportDocument)
        ' The report is detached from the viewer before it is closed, so the viewer does not keep
        ' a closed document.
        Me.CrystalReportViewer1.ReportSource = Nothing
        If shown IsNot Nothing Then
            shown.Close()
            shown.Dispose()
        End If
    End Sub
End Class
