' Shows the latest Form 8 invoice in a Crystal Reports viewer. The Load handler reads the public
' Flag and TrnType fields, which callers set before the form loads, and uses them to pick which
' print methods run. Each method loads every row of the highest INVOICENO from form8bilmaster into
' one DataTable and binds that table to the report's data tables. All of them except
' PrintWelnorio_India_8B then set the paper size to the printer's "weighview" form before handing
' the report to the viewer. When both the no-branch method and a teller method run, the later one
' replaces the viewer's report.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Public Class PrintWithOurBranch8bLazer
    ''' <summary>
    ''' Supplies the SQL connection, con.sqlcon, used by every query here.
    ''' </summary>
    Dim con As New connectionclass
    Dim se As New machinesalesentryclass
    Dim lmo As New lmomasterclass
    Dim oe As New otherexpensesclass
    Dim bank As New bankdetailsclass
    Dim sun As New sundryclass
    Dim ch As New customerhistoryclass
    Dim co As New companyregisteration
    Dim cs As New customersearchingclass
    ''' <summary>
    ''' Read in Load and in print8bwithoutbranch: "TELLER8B" and "TELLER8" pick the teller layouts,
    ''' and "EST" picks the estimate layout.
    ''' </summary>
    Public TrnType As String
    ''' <summary>
    ''' When False on load, the standard 8B report is shown first.
    ''' </summary>
    Public Flag As Boolean
    Private Sub PrintWithOurBranch8bLazer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CrystalReportViewer1.DisplayGroupTree = False
        ' This check is separate from the TrnType test below, so with Flag False and TrnType
        ' "TELLER8" both reports load and the teller one is left in the viewer.
        If Flag = False Then


            print8bwithoutbranch()


        End If
        If TrnType = "TELLER8B" Then
            Print8bTeller()
        ElseIf TrnType = "TELLER8" Then
            Print8Teller()
        End If
    End Sub
    ''' <summary>
    ''' Builds the standard 8B report, or its EST variant, for the latest invoice.
    ''' </summary>
    Public Sub print8bwithoutbranch()
        Try
            Dim dt As New DataTable
            Dim rp As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim adp As New SqlClient.SqlDataAdapter
            Dim str As String
            ' The subquery returns one maximum, so all rows sharing that invoice number are
            ' loaded; on an empty table no rows come back and the report has no data.
            str = "select * from form8bilmaster where INVOICENO in (select max(INVOICENO) from form8bilmaster)"
            adp = New SqlClient.SqlDataAdapter(str, con.sqlcon)
            dt = New DataTable
            adp.Fill(dt)
            If lblBranch.Text = "" Then
                ' Only the exact value "EST" selects form8b1EST; any other TrnType, including
                ' Nothing, gives form8b1.
                If TrnType = "EST" Then
                    rp = New form8b1EST
                Else
                    rp = New form8b1
                End If
            Else
                If TrnType = "EST" Then
                    rp = New form8b1EST
                Else
                    rp = New form8b1
                End If

            End If
            ' Both report tables are fed the same invoice rows; a report with fewer than two
            ' tables makes the second call throw, and the Catch shows the error.
            rp.Database.Tables(0).SetDataSource(dt)
            rp.Database.Tables(1).SetDataSource(dt)



            Dim pd As New Printing.PrintDocument
            Dim kind As Integer
            Dim i As Integer
            ' The search stops at the first paper size named exactly "weighview"; for example, if
            ' it is the third entry, the loop reads it at i = 2 and exits.
            For i = 0 To pd.PrinterSettings.PaperSizes.Count - 1
                If (pd.PrinterSettings.PaperSizes(i).PaperName = "weighview") Then

                    ' Reads the non-public "kind" field instead of the public Kind property, so
                    ' the printer's raw paper number is passed on. If the field is not found,
                    ' GetField returns Nothing, the call throws, and the Catch shows the error in
                    ' a message box.
                    kind = CInt(pd.PrinterSettings.PaperSizes(i).GetType().GetField("kind", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(pd.PrinterSettings.PaperSizes(i)))
                    Exit For
                End If


            Next
            ' If the printer has no "weighview" size, kind stays 0 and that value is passed as the
            ' paper size.
            rp.PrintOptions.PaperSize = kind
            Me.CrystalReportViewer1.ReportSource = rp
            Me.CrystalReportViewer1.RefreshReport()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as print8bwithoutbranch, but always with the form8bTeller layout; Load runs it
    ''' when TrnType is "TELLER8B".
    ''' </summary>
    Public Sub Print8bTeller()
        Try
            Dim dt As New DataTable
            Dim rp As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim adp As New SqlClient.SqlDataAdapter
            Dim str As String
            str = "select * from form8bilmaster where INVOICENO in (select max(INVOICENO) from form8bilmaster)"
            adp = New SqlClient.SqlDataAdapter(str, con.sqlcon)
            dt = New DataTable
            adp.Fill(dt)

            rp = New form8bTeller

            rp.Database.Tables(0).SetDataSource(dt)
            rp.Database.Tables(1).SetDataSource(dt)



            Dim pd As New Printing.PrintDocument
            Dim kind As Integer
            Dim i As Integer
            For i = 0 To pd.PrinterSettings.PaperSizes.Count - 1
                ' Same reflection lookup of the "weighview" paper number as in
                ' print8bwithoutbranch, with the same error path.
                If (pd.PrinterSettings.PaperSizes(i).PaperName = "weighview") Then

                    kind = CInt(pd.PrinterSettings.PaperSizes(i).GetType().GetField("kind", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(pd.PrinterSettings.PaperSizes(i)))
                    Exit For
                End If


            Next
            ' Left at 0 when no "weighview" paper size exists.
            rp.PrintOptions.PaperSize = kind
            Me.CrystalReportViewer1.ReportSource = rp
            Me.CrystalReportViewer1.RefreshReport()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow again with the form8Teller layout; Load runs it when TrnType is "TELLER8".
    ''' </summary>
    Public Sub Print8Teller()
        Try
            Dim dt As New DataTable
            Dim rp As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim adp As New SqlClient.SqlDataAdapter
            Dim str As String
            str = "select * from form8bilmaster where INVOICENO in (select max(INVOICENO) from form8bilmaster)"
            adp = New SqlClient.SqlDataAdapter(str, con.sqlcon)
            dt = New DataTable
            adp.Fill(dt)

            rp = New form8Teller

            rp.Database.Tables(0).SetDataSource(dt)
            rp.Database.Tables(1).SetDataSource(dt)



            Dim pd As New Printing.PrintDocument
            Dim kind As Integer
            Dim i As Integer
            For i = 0 To pd.PrinterSettings.PaperSizes.Count - 1
                If (pd.PrinterSettings.PaperSizes(i).PaperName = "weighview") Then

                    kind = CInt(pd.PrinterSettings.PaperSizes(i).GetType().GetField("kind", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(pd.PrinterSettings.PaperSizes(i)))
                    Exit For
                End If


            Next
            ' Left at 0 when no "weighview" paper size exists.
            rp.PrintOptions.PaperSize = kind
            Me.CrystalReportViewer1.ReportSource = rp
            Me.CrystalReportViewer1.RefreshReport()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' As in the other print methods, errors here are reported in a message box.
    ''' </summary>
    Public Sub PrintWelnorio_India_8B()
        Try
            Dim dt, dts As DataTable
            Dim rp, rps As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim cs As String
            Dim str As String
            str = "select * from form8bilmaster where INVOICENO in (select max(INVOICENO) from form8bilmaster)"
            Dim adp, adps As SqlClient.SqlDataAdapter
            adp = New SqlClient.SqlDataAdapter(str, con.sqlcon)
            dt = New DataTable
            adp.Fill(dt)

            rp = New PrintWelnorioIndia_8B
            ' The first subreport is bound separately to the same invoice rows through its own
            ' table 0.
            rps = rp.Subreports(0)

            rp.Database.Tables(0).SetDataSource(dt)
            rps.Database.Tables(0).SetDataSource(dt)

            Dim pd As New Printing.PrintDocument
            ' Unlike the other methods, no paper size is set here, so the report keeps its own
            ' setting.
            Me.CrystalReportViewer1.ReportSource = rp

            Me.CrystalReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click

    End Sub
End Class
