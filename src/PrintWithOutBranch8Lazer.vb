' Shows Crystal Reports in CrystalReportViewer1, filling each report from SQL queries through the
' shared connection object con. On Load, a non-empty Trade field shows the trading account from
' temp_tbl. Otherwise, unless flag is True, the form shows the latest form 8 bill.
' PrintCmpRegister and PrintWelnorio_India_8 are public subs that load the viewer the same way
' when called. Each report method catches any exception and shows only its message in a message
' box.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.ComponentModel
Public Class PrintWithOutBranch8Lazer
    Dim con As New connectionclass
    Dim se As New machinesalesentryclass
    Dim lmo As New lmomasterclass
    Dim oe As New otherexpensesclass
    Dim bank As New bankdetailsclass
    Dim sun As New sundryclass
    Dim ch As New customerhistoryclass
    Dim co As New companyregisteration
    Dim cs As New customersearchingclass
    Public flag As Boolean
    Public TrnType As String
    Public Trade As String
    Public Sdate As Date
    Public Edate As Date
    Dim rptdoc As New TradingAccPrint
    Dim rptdoc1 As New TradingPrint1
    ''' <summary>
    ''' Load reads Trade, flag and TrnType once, so the caller must set them before the form is
    ''' shown.
    ''' </summary>
    Private Sub PrintWithOutBranch8Lazer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Trade = "" Then
            PrintTradingAcc()
            Text = "Trading Account"
        Else
            CrystalReportViewer1.DisplayGroupTree = False
            If flag = False Then print8withoutbranch()
        End If
    End Sub

    Sub print8withoutbranch()
        Try
            Dim PaperVariable As Integer
            Dim pd As PrintDocument
            Dim dt As New DataTable
            Dim cmd As String
            Dim rptdoc As New ReportDocument

            Dim da As New SqlDataAdapter
            ' The subquery finds the highest INVOICENO, so every row with that number is returned.
            ' If the table holds invoices 101 and 102 (two rows), both 102 rows come back.
            cmd = "select * from form8bilmaster where INVOICENO in (select max(INVOICENO) from form8bilmaster)"
            da = New SqlDataAdapter(cmd, con.sqlcon)
            dt = New DataTable
            da.Fill(dt)

            ' TrnType "EST" picks the estimate layout form81EST; any other value, including empty,
            ' picks form81. The choice is the same whatever lblBranch holds.
            If lblBranch.Text = "" Then
                If TrnType = "EST" Then
                    rptdoc = New form81EST
                Else
                    rptdoc = New form81
                End If
            Else
                If TrnType = "EST" Then
                    rptdoc = New form81EST
                Else
                    rptdoc = New form81
                End If
            End If

            ' The same invoice rows feed the report's first two database tables.
            rptdoc.Database.Tables(0).SetDataSource(dt)
            rptdoc.Database.Tables(1).SetDataSource(dt)
            pd = New PrintDocument
            Dim i As Integer = 0
            ' Scans the default printer's paper sizes for one named "weighview". It then reads
            ' that size's non-public kind field by reflection. If no size matches, PaperVariable
            ' stays 0 and that 0 is cast to the Crystal paper size.
            For i = 0 To pd.PrinterSettings.PaperSizes.Count() - 1
                If pd.PrinterSettings.PaperSizes(i).PaperName = "weighview" Then
                    PaperVariable = CType(pd.PrinterSettings.PaperSizes(i).GetType.GetField("kind", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(pd.PrinterSettings.PaperSizes(i)), Integer)
                    Exit For
                End If
            Next

            rptdoc.PrintOptions.PaperSize = CType(PaperVariable, CrystalDecisions.Shared.PaperSize)
            CrystalReportViewer1.ReportSource = rptdoc
            CrystalReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub PrintCmpRegister(ByVal CmpNO As String)
        Try
            Dim rptdoc As New ReportDocument
            Dim cmd As String = " select * from complaint_records where cno=@cno"
            Dim da2 As New SqlDataAdapter(cmd, con.dupcon)
            ' A Nothing CmpNO is sent as an empty string, so the query then matches cno = ''.
            da2.SelectCommand.Parameters.AddWithValue("@cno", If(CmpNO, ""))
            Dim dt2 As New DataTable
            da2.Fill(dt2)

            ' Every company_master row is loaded, with no filter.
            Dim cmd1 As String = "SELECT company, address, regaddress, regphone, regmobile, phone, mobile, regemail, email, tin, cst, dealershipno,repairno FROM  company_master"
            Dim da As New SqlDataAdapter(cmd1, con.dupcon)
            Dim dt As New DataTable
            da.Fill(dt)

            rptdoc = New CmpReg_Print
            ' Tables are bound by name, so these names must match the tables defined in
            ' CmpReg_Print.
            rptdoc.Database.Tables("complaint_records").SetDataSource(dt2)
            rptdoc.Database.Tables("company_master").SetDataSource(dt)
            Dim pd As New PrintDocument

            CrystalReportViewer1.ReportSource = rptdoc
            CrystalReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub PrintWelnorio_India_8()
        Try
            Dim rptdoc As New ReportDocument
            Dim crp As New ReportDocument

            Dim cmd As String
            cmd = "select * from form8bilmaster where INVOICENO in (select max(INVOICENO) from form8bilmaster)"
            Dim da As New SqlDataAdapter(cmd, con.sqlcon)
            Dim dt As New DataTable
            da.Fill(dt)
            rptdoc = New PrintWelnorioIndia_8
            ' Subreports(0) is the first subreport. It is bound separately to the same
            ' latest-invoice rows, since binding the main report does not fill it.
            crp = rptdoc.Subreports(0)
            rptdoc.Database.Tables(0).SetDataSource(dt)
            crp.Database.Tables(0).SetDataSource(dt)
            Dim pd As New PrintDocument
            CrystalReportViewer1.ReportSource = rptdoc
            CrystalReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub PrintTradingAcc()
        Try
            Dim dt1 As New DataTable
            Dim dt2 As New DataTable
            ' temp_tbl must already be filled before this runs. Both queries order by id, so dt1
            ' and dt2 list rows in the same order; dt2 holds only category, amt and TYP.
            Dim da1 As New SqlDataAdapter("select * from temp_tbl   order by id ", con.dupcon)
            dt1.Rows.Clear()
            da1.Fill(dt1)
            Dim da2 As New SqlDataAdapter("select category,amt,TYP from temp_tbl  order by id  ", con.dupcon)
            dt2.Rows.Clear()
            da2.Fill(dt2)
            ' The form-level report fields are replaced on each call, and the viewer is given
            ' rptdoc.
            rptdoc = New TradingAccPrint
            rptdoc1 = New TradingPrint1

            rptdoc.Database.Tables(0).SetDataSource(dt1)
            rptdoc1.Database.Tables(0).SetDataSource(dt2)
            CrystalReportViewer1.ReportSource = rptdoc
            CrystalReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
