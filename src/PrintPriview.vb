' Shows a Crystal Reports document in this form's viewer when the form loads, choosing the report
' and its data from public fields that a caller sets before showing the form. When TrnType is
' empty, the numeric value in lblprint chooses among the trial balance, day book and quotation
' layouts; otherwise TrnType names the report. Some branches take data from other forms' shared
' print methods or from DtIncome and dtquat. The sale, service and spare branches query SQL Server
' directly. IncomeStatement reshapes DtIncome for the day book and stamps the totals held in the
' public Double fields onto every row, so those fields must be assigned before load.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Public Class PrintPriview
    ''' <summary>
    ''' Selects the branch in the Load handler; Nothing or an empty string falls through to the
    ''' lblprint switch.
    ''' </summary>
    Public TrnType As String
    ''' <summary>
    ''' Passed as strings to DateTime SQL parameters, so they must be text that SqlClient can
    ''' convert to a date; the queries use BETWEEN, so both ends are inclusive.
    ''' </summary>
    Public FromDate As String
    Public ToDate As String
    Public ExecName As String
    Dim Con As New connectionclass
    Dim op As New operations
    Dim com As New companyregisteration
    ''' <summary>
    ''' Created once per form from Con.dupconstr and shared by the sale and service branches, which
    ''' open it only when it is closed and close it after their three fills.
    ''' </summary>
    Dim con1 As New SqlConnection(Con.dupconstr)
    ''' <summary>
    ''' Read by position in IncomeStatement for the day book, and bound unchanged by the three
    ''' purchase-tax reports.
    ''' </summary>
    Public DtIncome As New DataTable
    Public DtFromDate As DateTime
    Public DtToDate As DateTime
    ''' <summary>
    ''' Diff, TotINc, TotExp, CashBal and BankBal are copied onto every day-book row and are read
    ''' only while the form loads.
    ''' </summary>
    Public Diff As Double
    Public TotINc As Double
    Public TotExp As Double
    Public CashBal As Double
    Public BankBal As Double
    ''' <summary>
    ''' Bound as it is to the quotation report's DataTable1 table.
    ''' </summary>
    Public dtquat As New DataTable
    ''' <summary>
    ''' Used by the lblprint 2 and spareprint branches; the other branches declare a local dt that
    ''' hides this field.
    ''' </summary>
    Dim dt As New DataTable
    Private Sub PrintPriview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' VB compares a String with Nothing as if it were an empty string, so both an unset and an
        ' empty TrnType take this path.
        If TrnType = Nothing Then
            ' lblprint.Text is converted to a number for each comparison; non-numeric text throws,
            ' and any value other than 2, 12, 10 or 8 leaves the viewer empty.
            If lblprint.Text = 2 Then
                dt = TrialBalanceOld.trialBalanceprint()
                Dim cryRpt As New ReportDocument
                cryRpt = New trialbalanceprint
                ' Binds to the report's first table by position rather than by name.
                cryRpt.Database.Tables(0).SetDataSource(dt)
                CrystalReportViewer1.ReportSource = cryRpt
                CrystalReportViewer1.RefreshReport()
            ElseIf lblprint.Text = 12 Then
                Dim b As New DataTable
                ' Reshaped into the fixed day-book column set so the DayBook layout can read the
                ' period and totals from any row.
                b = IncomeStatement(DtIncome)
                Dim cryRpt As New ReportDocument
                cryRpt = New DayBook
                cryRpt.Database.Tables(0).SetDataSource(b)
                CrystalReportViewer1.ReportSource = cryRpt
                CrystalReportViewer1.RefreshReport()
            ElseIf lblprint.Text = 10 Then
                Dim b As New DataTable
                ' Uses the same layout as option 2, but the data comes from TrialBalance instead
                ' of TrialBalanceOld.
                b = TrialBalance.trialBalanceprint()
                Dim cryRpt As New ReportDocument
                cryRpt = New trialbalanceprint
                cryRpt.Database.Tables(0).SetDataSource(b)
                CrystalReportViewer1.ReportSource = cryRpt
                CrystalReportViewer1.RefreshReport()
              
            ElseIf lblprint.Text = 8 Then
                Dim oReport As New QuotationPrint
                ' Bound by table name, so the report must define a table called DataTable1.
                oReport.Database.Tables("DataTable1").SetDataSource(dtquat)
                CrystalReportViewer1.ReportSource = oReport
                Me.CrystalReportViewer1.Refresh()
            End If
        ElseIf TrnType = "SaleReport" Then
            Dim dt As New DataTable
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            ' Joins each sale header to its detail lines, giving one row per machine sold, limited
            ' to the date range and to a single executive.
            Dim strq2 As String = "SELECT machine_sale_master.invoiceno, machine_sale_master.executive, " & _
        " machine_sale_master.customer, machine_sale_master.address, machine_sale_master.mobile," & _
        " machine_sale_master.saledate, machine_sale_master.granttotal, machine_sale_details.Company," & _
        " machine_sale_details.Model, machine_sale_details.MeSlno FROM machine_sale_master INNER JOIN " & _
        " machine_sale_details ON machine_sale_details.invoiceno = machine_sale_master.invoiceno" & _
        " where machine_sale_master.saledate between @FromDate and @ToDate and executive=@ExecName"
            Dim sdakk As New SqlDataAdapter(strq2, con1)
            sdakk.SelectCommand.Parameters.Add("@FromDate", SqlDbType.DateTime).Value = FromDate
            sdakk.SelectCommand.Parameters.Add("@ToDate", SqlDbType.DateTime).Value = ToDate
            sdakk.SelectCommand.Parameters.Add("@ExecName", SqlDbType.VarChar, 500).Value = ExecName
            sdakk.Fill(dt)

            Dim dtcomp As New DataTable
            ' The whole company_master table feeds the report header.
            Dim sdacomp As New SqlDataAdapter(" select * from company_master ", con1)
            sdacomp.Fill(dtcomp)

            ' Finds the earliest and latest sale dates actually present in the range, across all
            ' executives, for the period shown on the report; if there are no sales, MIN and MAX
            ' return one row of nulls.
            strq2 = "select min(machine_sale_master.saledate) as mindate,max(machine_sale_master.saledate) as maxdate from machine_sale_master where machine_sale_master.saledate " & _
                    "between @FromDate and @ToDate "
            Dim sdakk2 As New SqlDataAdapter(strq2, con1)

            sdakk2.SelectCommand.Parameters.Add("@FromDate", SqlDbType.DateTime).Value = FromDate
            sdakk2.SelectCommand.Parameters.Add("@ToDate", SqlDbType.DateTime).Value = ToDate

            Dim dtbetween As New DataTable
            sdakk2.Fill(dtbetween)

            ' Closed before the report is built, because all three tables are already filled in
            ' memory.
            con1.Close()
            Dim cryRpt As New ReportDocument
            cryRpt = New RptSalesExcWrkRepo
            ' Each DataTable goes to the report table with the matching name, so these names must
            ' match the tables defined in RptSalesExcWrkRepo.
            cryRpt.Database.Tables("Salereport").SetDataSource(dt)
            cryRpt.Database.Tables("company_master").SetDataSource(dtcomp)
            cryRpt.Database.Tables("BetWeenDates").SetDataSource(dtbetween)
            CrystalReportViewer1.ReportSource = cryRpt
            CrystalReportViewer1.RefreshReport()
        ElseIf TrnType = "ServiceReport" Then
            Dim dt As New DataTable
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            ' Joins on cno and keeps only completed services whose status is 0 in both tables,
            ' giving one row per service record.
            Dim strq2 As String = _
            "SELECt c.custname,c.custaddress,c.custphone,c.company,c.model,c.meslno,s.sparesreplaced,s.sparecost,s.servicecharge,s.totamt,s.servicetype,s.verificationfee,s.receiptno,s.engname from complaint_records c,service_details s where c.cno=s.cno and s.completed='yes' and (s.servicedate between @fromdate and @todate) and s.status=0 and c.status=0 "
            Dim sdakk As New SqlDataAdapter(strq2, con1)
            sdakk.SelectCommand.Parameters.Add("@FromDate", SqlDbType.DateTime).Value = FromDate
            sdakk.SelectCommand.Parameters.Add("@ToDate", SqlDbType.DateTime).Value = ToDate
            sdakk.Fill(dt)

            Dim dtcomp As New DataTable
            Dim sdacomp As New SqlDataAdapter(" select * from company_master ", con1)
            sdacomp.Fill(dtcomp)

            ' The date span is taken from service_details alone, so it can include services that
            ' the main query drops because of status or completion.
            strq2 = "select min(Servicedate) as mindate,max(Servicedate) as maxdate from service_details where Servicedate " & _
                    "between @FromDate and @ToDate "
            Dim sdakk2 As New SqlDataAdapter(strq2, con1)

            sdakk2.SelectCommand.Parameters.Add("@FromDate", SqlDbType.DateTime).Value = FromDate
            sdakk2.SelectCommand.Parameters.Add("@ToDate", SqlDbType.DateTime).Value = ToDate

            Dim dtbetween As New DataTable
            sdakk2.Fill(dtbetween)

            con1.Close()
            Dim cryRpt As New ReportDocument
            cryRpt = New RptServiceExcWrkRepo
            cryRpt.Database.Tables("Servicereport").SetDataSource(dt)
            cryRpt.Database.Tables("company_master").SetDataSource(dtcomp)
            cryRpt.Database.Tables("BetWeenDates1").SetDataSource(dtbetween)
            CrystalReportViewer1.ReportSource = cryRpt
            CrystalReportViewer1.RefreshReport()
        ElseIf TrnType = "ServiceReportNew" Then
            Dim dt As New DataTable
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            ' Runs the same three queries as ServiceReport; only the report layout differs.
            Dim strq2 As String = _
            "SELECt c.custname,c.custaddress,c.custphone,c.company,c.model,c.meslno,s.sparesreplaced,s.sparecost,s.servicecharge,s.totamt,s.servicetype,s.verificationfee,s.receiptno,s.engname from complaint_records c,service_details s where c.cno=s.cno and s.completed='yes' and (s.servicedate between @fromdate and @todate) and s.status=0 and c.status=0 "
            Dim sdakk As New SqlDataAdapter(strq2, con1)
            sdakk.SelectCommand.Parameters.Add("@FromDate", SqlDbType.DateTime).Value = FromDate
            sdakk.SelectCommand.Parameters.Add("@ToDate", SqlDbType.DateTime).Value = ToDate
            sdakk.Fill(dt)

            Dim dtcomp As New DataTable
            Dim sdacomp As New SqlDataAdapter(" select * from company_master ", con1)
            sdacomp.Fill(dtcomp)

            strq2 = "select min(Servicedate) as mindate,max(Servicedate) as maxdate from service_details where Servicedate " & _
                    "between @FromDate and @ToDate "
            Dim sdakk2 As New SqlDataAdapter(strq2, con1)

            sdakk2.SelectCommand.Parameters.Add("@FromDate", SqlDbType.DateTime).Value = FromDate
            sdakk2.SelectCommand.Parameters.Add("@ToDate", SqlDbType.DateTime).Value = ToDate

            Dim dtbetween As New DataTable
            sdakk2.Fill(dtbetween)

            con1.Close()
            Dim cryRpt As New ReportDocument
            cryRpt = New RptServiceExcWrkRepoNew
            cryRpt.Database.Tables("Servicereport").SetDataSource(dt)
            cryRpt.Database.Tables("company_master").SetDataSource(dtcomp)
            cryRpt.Database.Tables("BetWeenDates1").SetDataSource(dtbetween)
            CrystalReportViewer1.ReportSource = cryRpt
            CrystalReportViewer1.RefreshReport()
        ElseIf TrnType = "spareprint" Then

            Dim cryRpt As New ReportDocument
            Dim s As New SqlDataAdapter
            ' The subquery picks the highest Bill_No, so every line of that single bill is
            ' printed; Fill opens Con.dupcon itself when it is closed and closes it again
            ' afterwards.
            s = New SqlDataAdapter("select company1,regaddress,regphone,regmobile,regemail,address1,phone1,mobile1,email,tin,cst," & _
                                    "Bill_No, Sl_No, Cus_name, Cus_Tin, Cus_Cst, Bill_Date,company, Item_Name, Tax, Qty, Unit_Price,total, Vat_Amount, Cess_Amount," & _
                                "SubTotal, Grant_Total,Discount,taxable,tax_amt,total1,category,subcategory,gst_no,CGSTper,CGSTamt," & _
                                "SGSTper,SGSTamt,IGSTper,IGSTamt,formtype,address" & _
                                " from All_Bill_Master where Bill_No in (select max(Bill_No) from All_Bill_Master)", Con.dupcon)
            dt = New DataTable
            s.Fill(dt)

            Dim DtType As DataTable = New DataTable
            DtType.Rows.Clear()
            ' The company's bill_type decides between the compound layout and the two GST layouts.
            DtType = op.selecttype(com.fetch_company)
            ' Index 40 is formtype in the select list above; Rows(0) needs the bill to have at
            ' least one line, or it throws.
            Dim FormType As String = dt.Rows(0).Item(40)
            ' VB's default string comparison is case-sensitive, so any value other than exactly
            ' YES takes the GST layouts, and any form type other than Inter State gets the
            ' intra-state layout.
            If DtType.Rows(0).Item("bill_type") <> "YES" Then
                If FormType = "Inter State" Then
                    cryRpt = New spare_gst_inter
                Else
                    cryRpt = New spare_gst_intra_withdis
                End If
            Else
                cryRpt = New spare_sales_compound
            End If
            cryRpt.Database.Tables(0).SetDataSource(dt)
            CrystalReportViewer1.ReportSource = cryRpt
            CrystalReportViewer1.RefreshReport()
           
        ElseIf TrnType = "PaymentReport" Then
            Dim dt As New DataTable
            ' The data comes from the shared print method on paymentreport.
            dt = paymentreport.PAYMENTPRINT()
            Dim cryRpt As New ReportDocument
            cryRpt = New PAYMENT
            cryRpt.Database.Tables(0).SetDataSource(dt)
            CrystalReportViewer1.ReportSource = cryRpt
            CrystalReportViewer1.RefreshReport()
        ElseIf TrnType = "ReceiptReport" Then
            Dim dt As New DataTable
            ' Receipts reuse the PAYMENT layout, with data from ReceiptEntryReport.
            dt = ReceiptEntryReport.PAYMENTPRINT()
            Dim cryRpt As New ReportDocument
            cryRpt = New PAYMENT
            cryRpt.Database.Tables(0).SetDataSource(dt)
            CrystalReportViewer1.ReportSource = cryRpt
            CrystalReportViewer1.RefreshReport()
        ElseIf TrnType = "PurchaseTax" Then
            Dim cryRpt As New ReportDocument
            cryRpt = New RptPurTaxPrint
            ' The three purchase-tax branches bind DtIncome unchanged, so the caller must fill it
            ' with columns that match each layout.
            cryRpt.Database.Tables(0).SetDataSource(DtIncome)
            CrystalReportViewer1.ReportSource = cryRpt
            CrystalReportViewer1.RefreshReport()
        ElseIf TrnType = "PurchaseTaxDet" Then
            Dim cryRpt As New ReportDocument
            cryRpt = New rptPurchTaxDetail
            cryRpt.Database.Tables(0).SetDataSource(DtIncome)
            CrystalReportViewer1.ReportSource = cryRpt
            CrystalReportViewer1.RefreshReport()
        ElseIf TrnType = "PurchaseTaxDetSpare" Then
            Dim cryRpt As New ReportDocument
            cryRpt = New rptSparePurchTaxDetail
            cryRpt.Database.Tables(0).SetDataSource(DtIncome)
            CrystalReportViewer1.ReportSource = cryRpt
            CrystalReportViewer1.RefreshReport()
        End If
    End Sub
    ''' <summary>
    ''' Builds one output row per input row, reading input columns 1 to 4 by position (column 0 is
    ''' not read) and filling the rest from form fields; e.g. input (id, d, Rent, 500, Cash) becomes
    ''' pdate d, purpose Rent, Credit 500, Debit 500, amounttype Cash, plus the same period and
    ''' totals on every row. An empty input returns an empty table that still has all fifteen
    ''' columns.
    ''' </summary>
    Public Function IncomeStatement(ByVal DtData As DataTable) As DataTable
        ' This local hides the DtIncome field; the field's data reaches this method only through
        ' DtData.
        Dim DtIncome As New DataTable
        ' Columns added by name alone are typed as String, so dates and amounts are stored as
        ' text.
        DtIncome.Columns.Add("pdate")
        DtIncome.Columns.Add("purpose")
        DtIncome.Columns.Add("Credit")
        DtIncome.Columns.Add("Debit")
        DtIncome.Columns.Add("mindate")
        DtIncome.Columns.Add("maxdate")
        DtIncome.Columns.Add("amounttype")
        DtIncome.Columns.Add("totinc")
        DtIncome.Columns.Add("totExp")
        DtIncome.Columns.Add("Diff")
        DtIncome.Columns.Add("cashbal")
        DtIncome.Columns.Add("Bankbal")
        DtIncome.Columns.Add("TOTAMT")
        DtIncome.Columns.Add("CHQTOTAMT")
        ' REPORTNAME is not assigned anywhere in this method.
        DtIncome.Columns.Add("REPORTNAME")
        For i As Integer = 0 To DtData.Rows.Count - 1
            ' Rows.Add() appends a blank row, so index i addresses the row that was just added.
            DtIncome.Rows.Add()
            DtIncome.Rows(i).Item("pdate") = DtData.Rows(i).Item(1)
            DtIncome.Rows(i).Item("purpose") = DtData.Rows(i).Item(2)
            DtIncome.Rows(i).Item("Credit") = DtData.Rows(i).Item(3)
            DtIncome.Rows(i).Item("Debit") = DtData.Rows(i).Item(3)
            DtIncome.Rows(i).Item("mindate") = DtFromDate
            DtIncome.Rows(i).Item("maxdate") = DtToDate
            DtIncome.Rows(i).Item("amounttype") = DtData.Rows(i).Item(4)
            DtIncome.Rows(i).Item("totinc") = TotINc
            DtIncome.Rows(i).Item("totExp") = TotExp
            DtIncome.Rows(i).Item("Diff") = Diff
            DtIncome.Rows(i).Item("cashbal") = CashBal
            DtIncome.Rows(i).Item("bankbal") = BankBal
            ' TOTAMT and CHQTOTAMT repeat the income and expense totals under a second pair of
            ' names.
            DtIncome.Rows(i).Item("TOTAMT") = TotINc
            DtIncome.Rows(i).Item("CHQTOTAMT") = TotExp
        Next
        Return DtIncome
    End Function
End Class
