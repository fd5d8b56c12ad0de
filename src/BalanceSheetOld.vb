' Builds a two-sided balance sheet in a grid for the period between dtpFromdate and dtpTodate.
' Liabilities go in the colLiabilities/colDebit columns and assets in colAsset/colCredit. On load
' the start date is taken from the financial-year table and the search handler runs at once. The
' search handler then calls the fetch functions. Each of these runs one or more aggregate SQL
' queries over the shared connection con.dupcon and returns a Double. Several figures are built
' from other fetches: net profit combines receipts, payments, purchases, sales, freight,
' discounts, opening stock and closing stock, and closing stock itself starts from opening stock.
' Date-filtered queries read their bounds from the two pickers when they run; fetchmanufacture
' gets the bounds as arguments.
Imports System.Data.SqlClient
''' <summary>
''' Each search rebuilds the grid from nothing and recomputes every figure, so no amount is kept
''' between searches.
''' </summary>
Public Class BalanceSheetOld
    ''' <summary>
    ''' con.dupcon is the one connection every query here uses; each function opens it only when it
    ''' finds it closed, and some functions close it again after reading.
    ''' </summary>
    Dim con As New connectionclass
    Dim cash As New cashinhand
    Dim pl As New ProfitAndLossAccount
    ''' <summary>
    ''' fc supplies the financial-year table read on load.
    ''' </summary>
    Dim fc As New Finantialclass
    ''' <summary>
    ''' com.fetch_company() supplies the argument that the search handler passes to getcashinhand.
    ''' </summary>
    Dim com As New companyregisteration
    ''' <summary>
    ''' Sets the period start from the financial-year row, then fills the sheet straight away by
    ''' calling the search handler with the load event's own arguments.
    ''' </summary>
    Private Sub BalanceSheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = fc.fetch_fina_year()
        ' An empty financial-year table makes Rows(0) throw IndexOutOfRangeException. Only that
        ' exception is caught: the user is told to set the year, and the search call below still
        ' runs with the pickers' current dates.
        Try
            ' Column 0 is shown as the start and column 1 as the end, joined by a slash. Only
            ' column 0 moves a picker; dtpTodate keeps whatever value it already holds.
            txtfyear.Text = (((dt.Rows(0)(0)) & "/") & dt.Rows(0)(1))
            dtpFromdate.Value = dt.Rows(0)(0)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)

        End Try
        ' The search runs whether or not the year was found, so the grid is never left empty after
        ' loading.
        bntSearch_Click(sender, e)
    End Sub

    ''' <summary>
    ''' pcost collects the liabilities side and scost the assets side. Each value written to a cell
    ''' is also added to its side's total, and the totals are written under a ruled line at the
    ''' bottom.
    ''' </summary>
    Private Sub bntSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntSearch.Click
        Dim shid As Integer
        Dim phid As Integer
        Dim pcost As Double
        Dim scost As Double
        ' Clearing first removes the previous search's rows, so the fixed offsets below always
        ' point into the ten fresh rows.
        dgv.Rows.Clear()
        ' shid and phid are both read from NewRowIndex before any row is added, so they hold the
        ' same index. Each grid row therefore carries one liability and one asset side by side.
        shid = dgv.NewRowIndex
        phid = dgv.NewRowIndex
        ' Ten rows are added in one call; the highest offset used below is 8 from the shared start
        ' row.
        dgv.Rows.Add(10)
        dgv.Rows(shid).Cells("colLiabilities").Value = "Sundry Creditors or Payable"
        ' Creditors combine fetchSunCreditors with the purchase cheques from fetchPurchaseCheck.
        ' The same two calls are repeated on the next line for the total, so both queries run
        ' twice per search.
        dgv.Rows(shid).Cells("colDebit").Value = fetchSunCreditors() + fetchPurchaseCheck()
        pcost = pcost + fetchSunCreditors() + fetchPurchaseCheck()
        dgv.Rows(phid).Cells("colAsset").Value = "Sundry Debtors or Receivable"
        ' Debtors mirror creditors on the assets side: the account balance from fetchSunDebtors
        ' plus the sales cheques from fetchsalesCheck, each fetched again for scost.
        dgv.Rows(phid).Cells("colCredit").Value = fetchSunDebtors() + fetchsalesCheck()
        scost = scost + fetchSunDebtors() + fetchsalesCheck()
        dgv.Rows(phid + 1).Cells("colAsset").Value = "Cash In hand"
        ' The company value from com is passed to getcashinhand twice, once for the cell and once
        ' for the running total.
        dgv.Rows(phid + 1).Cells("colCredit").Value = getcashinhand(com.fetch_company())
        scost = scost + getcashinhand(com.fetch_company())
        dgv.Rows(phid + 2).Cells("colAsset").Value = "Bank Balance"
        dgv.Rows(phid + 2).Cells("colCredit").Value = getbankbalance()
        scost = scost + getbankbalance()
        dgv.Rows(phid + 3).Cells("colAsset").Value = "Closing Stock"
        ' fetchClosingStock is called here twice, and netprofit calls it again for each of the two
        ' Profit lines below. That makes four closing-stock computations per search, each also
        ' running fetchop.
        dgv.Rows(phid + 3).Cells("colCredit").Value = fetchClosingStock()
        scost = scost + fetchClosingStock()
        dgv.Rows(shid + 1).Cells("colLiabilities").Value = "Profit"
        ' The profit figure can be negative; a loss lowers the liabilities total rather than
        ' moving to the assets side.
        dgv.Rows(shid + 1).Cells("colDebit").Value = netprofit()
        pcost = pcost + netprofit()
        dgv.Rows(shid + 2).Cells("colLiabilities").Value = "Tax Amount"
        ' Tax is sales tax minus purchase tax. For example, 18000 on sales and 12000 on purchases
        ' gives 6000. If purchase tax is larger, the row is negative and reduces the liabilities
        ' total.
        dgv.Rows(shid + 2).Cells("colDebit").Value = fetchsalestax() - fetchPurchasetax()
        pcost = pcost + (fetchsalestax() - fetchPurchasetax())
        ' Offset 3 stays empty on the liabilities side, and offsets 4 and 5 on the assets side, so
        ' the two columns have different gaps before the totals.
        dgv.Rows(shid + 4).Cells("colLiabilities").Value = "Diff.In Op Balance"
        ' Adds the opening stock value from fetchopstock to the opening money position from
        ' fetchopeningbalance. Neither is limited to the selected period.
        dgv.Rows(shid + 4).Cells("colDebit").Value = fetchopstock() + fetchopeningbalance()
        pcost = pcost + fetchopstock() + fetchopeningbalance()
        ' Offsets 6 to 8 hold a single rule, the side total and a double rule. The total is the
        ' sum of exactly the value rows above because each of them was added to pcost once.
        dgv.Rows(shid + 6).Cells("colDebit").Value = "________________"
        dgv.Rows(shid + 7).Cells("colDebit").Value = pcost
        dgv.Rows(shid + 8).Cells("colDebit").Value = "================"

        dgv.Rows(phid + 6).Cells("colCredit").Value = "________________"
        ' scost is the sum of debtors, cash in hand, bank balance and closing stock. For example,
        ' 7000 + 11500 + 68000 + 59000 = 145500.
        dgv.Rows(phid + 7).Cells("colCredit").Value = scost
        dgv.Rows(phid + 8).Cells("colCredit").Value = "================"

    End Sub
    ''' <summary>
    ''' Payable balance = pcost1 + pcost - pcost2. That is an undated standing amount, plus period
    ''' purchases on account, minus period payments. For example, 5000 + 2000 - 1500 = 5500.
    ''' </summary>
    Function fetchSunCreditors() As Double
        Dim pcost1 As Double
        Dim pcost As Double
        Dim pcost2 As Double
        ' This first sum has no date filter, so rows with status=0 and sstatus=1 count whatever
        ' period is selected.
        Dim pcmd As New SqlCommand("Select sum(actualamt) from purchaseaccounts where  status=0 and sstatus=1", con.dupcon)
        Dim pdr As SqlDataReader
        Dim pdr1 As SqlDataReader
        Dim pdr2 As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        pdr = pcmd.ExecuteReader()
        ' An aggregate without GROUP BY returns exactly one row. With no matching rows its value
        ' is NULL, and the DBNull check then leaves pcost1 at 0. The same pattern repeats in every
        ' reader loop below.
        While pdr.Read()
            If Not IsDBNull(pdr(0)) Then
                pcost1 = pdr(0)
            End If
        End While
        Dim pcmd1 As New SqlCommand("Select (sum(actualamt)) from purchaseaccounts where  sstatus=0 and paydate between @from and @to", con.dupcon)
        ' The from bound is the picker's display text, converted to DateTime when the command
        ' runs. The to bound is one day past the picker's value, so entries stamped at any time on
        ' the last selected day still fall inside BETWEEN.
        pcmd1.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        pcmd1.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        pdr1 = pcmd1.ExecuteReader
        While (pdr1.Read())
            If Not IsDBNull(pdr1(0)) Then
                pcost = pdr1(0)

            End If
        End While
        ' sum(paidamt)+sum(camt) is NULL if either sum is NULL, for instance when every matching
        ' camt is NULL; in that case nothing is subtracted. This query also ignores status and
        ' sstatus, so any row dated in the period counts.
        Dim pcmd2 As New SqlCommand("Select (sum(paidamt)+sum(camt)) from purchaseaccounts where   paydate between @from and @to", con.dupcon)

        pcmd2.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        pcmd2.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        pdr2 = pcmd2.ExecuteReader
        While (pdr2.Read())

            If Not IsDBNull(pdr2(0)) Then
                pcost2 = pdr2(0)

            End If
        End While

        Return pcost1 + pcost - pcost2
    End Function

    ''' <summary>
    ''' Receivable balance built the same way from salesaccounts: scost1 + scost - scost2. For
    ''' example, 8000 + 3000 - 4000 = 7000.
    ''' </summary>
    Function fetchSunDebtors() As Double
        Dim scost1 As Double
        Dim scost2 As Double
        Dim scost As Double
        ' As in fetchSunCreditors, the sstatus=1 sum is undated and counts in every period.
        Dim scmd As New SqlCommand("Select sum(Actualamt) from salesaccounts where status=0 and sstatus=1", con.dupcon)
        Dim sdr As SqlDataReader
        Dim sdr1 As SqlDataReader
        Dim sdr2 As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = scmd.ExecuteReader
        While (sdr.Read())
            If Not IsDBNull(sdr(0)) Then
                scost1 = sdr(0)
            End If

        End While
        Dim scmd1 As New SqlCommand("Select sum(Actualamt) from salesaccounts where sstatus=0 and paydate between @from and @to ", con.dupcon)
        ' Same bounds as the payable queries: trimmed from-text, and the to value plus one day.
        scmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        scmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr1 = scmd1.ExecuteReader
        While (sdr1.Read())

            If Not IsDBNull(sdr1(0)) Then
                scost = sdr1(0)

            End If
        End While
        ' The paid-plus-camt sum follows the same NULL rule as in fetchSunCreditors, so a NULL in
        ' either sum means nothing is deducted.
        Dim scmd2 As New SqlCommand("Select (sum(paidamt)+sum(camt)) from salesaccounts where  paydate between @from and @to ", con.dupcon)
        scmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        scmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr2 = scmd2.ExecuteReader
        While (sdr2.Read())

            If Not IsDBNull(sdr2(0)) Then
                scost2 = sdr2(0)

            End If
        End While

        Return scost1 + scost - scost2
    End Function
    ''' <summary>
    ''' Cash in hand = the standing amount from the cash table + the net cash movement in the
    ''' period. For example, 10000 + (4000 received - 2500 spent) = 11500. The company argument does
    ''' not enter the queries.
    ''' </summary>
    Function getcashinhand(ByVal company As String) As Double
        Dim camt As Double
        Dim csum As Double
        camt = 0
        Dim ccmd As New SqlCommand("select amount from cash where status=0", con.dupcon)

        Dim da As SqlDataAdapter
        Dim dr As SqlDataReader
        Dim dt As DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = ccmd.ExecuteReader
        ' If several cash rows have status=0, each read overwrites camt, so the last row returned
        ' supplies the amount.
        While dr.Read

            If Not IsDBNull(dr(0)) Then
                camt = dr(0)

            End If

        End While
        dt = New DataTable
        ' Rows whose payid is 'cashinhand' are left out of the movement. The to bound here is the
        ' picker's text without the extra day used in the account queries, so entries later on the
        ' last day depend on how that text converts.
        da = New SqlDataAdapter("select sum(cashinc)-sum(cashexp) from cashtransactionhistory where status=0 and cashdate between @from and @to and payid<>'cashinhand'", con.dupcon)
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Text
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        ' The connection is closed after the fill; the next function reopens it through its own
        ' closed-state check.
        con.dupcon.Close()

        ' This aggregate always yields one row. A NULL result, from no matching history or a NULL
        ' on either side of the subtraction, leaves csum at 0.
        If dt.Rows.Count > 0 Then

            If Not IsDBNull(dt.Rows(0)(0)) Then
                csum = dt.Rows(0)(0)


            End If
        End If
        Return camt + csum
    End Function
    ''' <summary>
    ''' Bank balance = net period movement + the iamt sum over all bankcreation rows with status=0.
    ''' For example, (invest 30000 - withdraw 12000) + 50000 = 68000.
    ''' </summary>
    Function getbankbalance() As Double
        Dim bsum As Double
        Dim sum2 As Double
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        ' Entries whose particular is 'Initial current Balance' are excluded from the movement.
        ' The bankcreation amount below is added without any date filter.
        da = New SqlDataAdapter("SELECT SUM(invest) - SUM(withdraw) as a  FROM  TRANSCATIONHISTORY  WHERE(status = 0) AND (transdate BETWEEN @from and @to) and particular<>'Initial current Balance'", con.dupcon)
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Text
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt.Rows(0)(0)) Then
                bsum = dt.Rows(0)(0)
            End If
        End If

        sum2 = 0

        ' sum2 is reset to 0 before the read, so a NULL sum adds nothing to bsum.
        cmd = New SqlCommand("select sum(iamt) from bankcreation where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read

            If Not IsDBNull(dr(0)) Then
                sum2 = dr(0)

            End If

        End While
        Return bsum + sum2
    End Function
    ''' <summary>
    ''' Returns every cash amount with status=0 as a table instead of a single figure. The table is
    ''' empty when no row matches, and the connection is closed before returning.
    ''' </summary>
    Function loadCapital() As DataTable
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        da = New SqlDataAdapter("select amount from cash where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Period sales = machine sales net of tax + spares tamt + dcqueue Total. For example, 60000 +
    ''' 25000 + 5000 = 90000. Only these three values enter totalsales.
    ''' </summary>
    Function fetchsales() As Double
        Dim newsalesqty As Double
        Dim newsalesdisc As Double
        Dim newsalesamt As Double
        Dim machineunitdisc As Double
        Dim sparesunitdisc As Double
        Dim totalsales As Double
        ' netamt-taxamt is taken per row before summing, so the machine figure excludes tax. A row
        ' with NULL in either column contributes nothing.
        Dim machinesalescmd As New SqlCommand("Select sum(netamt-taxamt) from machine_sale_master where saledate between @from and @to and status=0", con.dupcon)
        machinesalescmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text
        machinesalescmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text
        Dim machinesalesdr As SqlDataReader
        Dim sparessalesdr As SqlDataReader
        Dim machinesalesdiscdr As SqlDataReader
        Dim sparessalesdiscdr As SqlDataReader
        Dim dcqueuedr As SqlDataReader

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        machinesalesdr = machinesalescmd.ExecuteReader
        While machinesalesdr.Read
            If Not IsDBNull(machinesalesdr(0)) Then
                ' newsalesqty holds the machine sale amount, not a quantity.
                newsalesqty = machinesalesdr(0)

            End If
        End While
        Dim machinesalesdisccmd As New SqlCommand("Select sum(discount) from machine_sale_master where saledate between @from and @to and status=0", con.dupcon)
        machinesalesdisccmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        machinesalesdisccmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        machinesalesdiscdr = machinesalesdisccmd.ExecuteReader
        While machinesalesdiscdr.Read
            If Not IsDBNull(machinesalesdiscdr(0)) Then
                machineunitdisc = machinesalesdiscdr(0)

            End If
        End While
        machinesalesdiscdr.Close()
        Dim sparessalescmd As New SqlCommand("Select sum(tamt) from spares_sales_master where pdate between @from and @to and status=0", con.dupcon)
        sparessalescmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        sparessalescmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sparessalesdr = sparessalescmd.ExecuteReader
        While sparessalesdr.Read
            If Not IsDBNull(sparessalesdr(0)) Then
                newsalesamt = sparessalesdr(0)

            End If
        End While
        sparessalesdr.Close()
        Dim sparessalesdisccmd As New SqlCommand("Select sum(discount) from spares_sales_master where pdate between @from and @to and status=0", con.dupcon)
        sparessalesdisccmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        sparessalesdisccmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sparessalesdiscdr = sparessalesdisccmd.ExecuteReader
        While sparessalesdiscdr.Read
            If Not IsDBNull(sparessalesdiscdr(0)) Then
                sparesunitdisc = sparessalesdiscdr(0)
            End If
        End While
        sparessalesdiscdr.Close()
        ' The dcqueue Total lands in newsalesdisc and is added to sales, not subtracted.
        Dim dcqueuecmd As New SqlCommand("SELECT  SUM(Total) FROM dcqueue  WHERE (Status = 0) AND (salesDate BETWEEN @from  AND @to )", con.dupcon)
        dcqueuecmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        dcqueuecmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dcqueuedr = dcqueuecmd.ExecuteReader
        While dcqueuedr.Read
            If Not IsDBNull(dcqueuedr(0)) Then
                newsalesdisc = dcqueuedr(0)
            End If
        End While
        dcqueuedr.Close()
        con.dupcon.Close()
        ' The discount readers above are closed, but their values are not part of this sum.
        totalsales = newsalesqty + newsalesamt + newsalesdisc

        Return totalsales

    End Function

    '' this function is used to fetch the purchase totals of the spares and mechines
    '' from the tables SPARES_PURCHASE_MASTER and MECHINE_PURCHASE_MASTER
    Function fetchPurchase() As Double
        ' Period purchases = spares tamt + machine tamt, both with status=0. For example, 40000 +
        ' 20000 = 60000. netprofit counts this as cost.
        Dim spurchamt As Double
        Dim mpurchamt As Double

        Dim sparespurchasecmd As New SqlCommand("Select sum(tamt) from spares_purchase_master where pdate between @from and @to and status=0", con.dupcon)
        sparespurchasecmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        sparespurchasecmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim sdr As SqlDataReader
        Dim mdr As SqlDataReader
        Dim totpurch As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdr = sparespurchasecmd.ExecuteReader
        While sdr.Read
            If Not IsDBNull(sdr(0)) Then
                spurchamt = sdr(0)

            End If
        End While
        ' The machine table is spelled MECHINE_PURCHASE_MASTER; the query must keep that spelling
        ' to find it.
        Dim machinepurchasececmd As New SqlCommand("Select sum(tamt) from MECHINE_PURCHASE_MASTER where pdate between @from and @to and status=0", con.dupcon)
        machinepurchasececmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        machinepurchasececmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        mdr = machinepurchasececmd.ExecuteReader
        While mdr.Read
            If Not IsDBNull(mdr(0)) Then
                mpurchamt = mdr(0)


            End If
        End While
        mdr.Close()
        con.dupcon.Close()
        totpurch = spurchamt + mpurchamt

        Return totpurch

    End Function
    '' this function is used to fetch the op stocks of all the spares and mechines
    Function fetchop() As Double
        ' Values opening stock from five undated sources: spares stock, spares sales details,
        ' stock transfer details and manufacturing details for batch codes ending in OP, plus
        ' machine stock of type 'op'. The five sums are added.
        Dim opstockamt As Double
        Dim openingstocktransfer As Double
        Dim purchasereturnsreplacedamt As Double
        Dim openingsalesreplaced As Double
        Dim totopening As Double
        Dim openingstockcapsule As Double
        Dim opstockcmd As New SqlCommand("Select sum(quantity*pprice) from SPARES_STOCK where batchcode like @batchcode and status=0", con.dupcon)
        ' LIKE with '%OP' matches any batch code that ends in OP, with any prefix.
        opstockcmd.Parameters.Add("@batchcode", SqlDbType.VarChar).Value = "%OP"
        Dim opstockdr As SqlDataReader
        Dim osalesreplceddr As SqlDataReader
        Dim opstockcapsuledr As SqlDataReader
        Dim openingstocktransferdr As SqlDataReader
        Dim openingmanudr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        opstockdr = opstockcmd.ExecuteReader
        ' Sold quantities of OP batches are valued at SPARES_STOCK.pprice by joining on batch
        ' code, item name and item code. A detail line that matches several stock rows is counted
        ' once for each match.
        Dim osalesreplacedcmd As New SqlCommand("Select sum(a.quantity*b.pprice) from spares_sales_details  a,SPARES_STOCK b where a.batchcode =b.batchcode and a.status=0 and a.itemname=b.itemname and a.itemcode=b.itemcode and b.status=0 and a.batchcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        osalesreplceddr = osalesreplacedcmd.ExecuteReader
        ' Transferred quantities of OP batches are valued the same way, joined on bcode and item
        ' name only.
        Dim openingstocktransfercmd As New SqlCommand("Select sum(a.qty*b.pprice) from STOCKTRANSFERDETAILS a,SPARES_STOCK b where a.bcode =b.batchcode and a.status=0 and a.item=b.itemname  and b.status=0 and a.bcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        openingstocktransferdr = openingstocktransfercmd.ExecuteReader
        ' Machine opening stock sums p_price per stock row, with no quantity column.
        Dim openingstockcapsulecmd As New SqlCommand("Select sum(p_price) from machine_stock  where stocktype='op' and status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        opstockcapsuledr = openingstockcapsulecmd.ExecuteReader
        Dim openingmanucmd As New SqlCommand("SELECT    SUM(qty * pprice) FROM  MANUFACTURIGDETAILS  WHERE    (status = 0) and batchcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        openingmanudr = openingmanucmd.ExecuteReader
        con.dupcon.Close()
        While opstockdr.Read
            If Not IsDBNull(opstockdr(0)) Then
                opstockamt = opstockdr(0)

            End If
        End While
        opstockdr.Close()
        While osalesreplceddr.Read

            If Not IsDBNull(osalesreplceddr(0)) Then
                openingsalesreplaced = osalesreplceddr(0)
            End If

        End While
        osalesreplceddr.Close()
        While openingstocktransferdr.Read

            If Not IsDBNull(openingstocktransferdr(0)) Then
                openingstocktransfer = openingstocktransferdr(0)
            End If

        End While
        openingstocktransferdr.Close()
        While opstockcapsuledr.Read
            If Not IsDBNull(opstockcapsuledr(0)) Then
                openingstockcapsule = opstockcapsuledr(0)
            End If
        End While
        opstockcapsuledr.Close()
        While openingmanudr.Read
            If Not IsDBNull(openingmanudr(0)) Then
                ' purchasereturnsreplacedamt receives the manufacturing-details OP value, whatever
                ' its name suggests.
                purchasereturnsreplacedamt = openingmanudr(0)
            End If
        End While
        openingmanudr.Close()
        ' For example, 30000 + 4000 + 2000 + 12000 + 2000 = 50000.
        totopening = opstockamt + openingsalesreplaced + openingstocktransfer + openingstockcapsule + purchasereturnsreplacedamt
        Return totopening
    End Function
    '' this function fetches the closing stock of ithe spares and mechines
    Function fetchClosingStock() As Double
        ' Closing stock = fetchop + period machine purchases + period spares purchases +
        ' fetchmanufacture + stocktransfertypecost, minus the cost of machines sold, spares sold,
        ' spares transferred and manufacturing consumption in the period.
        Dim totalclosing As Double
        Dim mpurchamt As Double
        Dim spurchamt As Double
        Dim stocktransfertypecost As Double
        Dim sparessalesreplacedcost As Double
        Dim stocktransfercost As Double
        Dim manucost As Double
        Dim stocktransfersalescost As Double
        ' spurchamt receives the machine purchase price sum and mpurchamt the spares value. Both
        ' are simply added, so which variable holds which does not change the result.
        Dim machinepurchasececmd As New SqlCommand("Select sum(price)from MECHINE_PURCHASE_DETAILS where  status=0 and pdate between @from and @to", con.dupcon)
        machinepurchasececmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        machinepurchasececmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim machinepurchasecedr As SqlDataReader
        Dim manfacturingclosingdr As SqlDataReader
        Dim sparespurchasecdr As SqlDataReader
        Dim stocktransferdr As SqlDataReader
        Dim stocktransfersalesdr As SqlDataReader
        Dim sparessalesreplceddr As SqlDataReader
        Dim stocktransfertypedr As SqlDataReader
        Dim fetchclosing As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        machinepurchasecedr = machinepurchasececmd.ExecuteReader
        While machinepurchasecedr.Read
            If Not IsDBNull(machinepurchasecedr(0)) Then
                spurchamt = machinepurchasecedr(0)

            End If
        End While
        ' The spares value is quantity times purchaseprice per detail row, summed over purchases
        ' dated in the period.
        Dim sparespurchasecmd As New SqlCommand("Select sum(quantity*purchaseprice)from SPARES_PURCHASE_DETAILS  where  status=0 and pdate between @from and @to", con.dupcon)
        sparespurchasecmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        sparespurchasecmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sparespurchasecdr = sparespurchasecmd.ExecuteReader
        While sparespurchasecdr.Read
            If Not IsDBNull(sparespurchasecdr(0)) Then
                mpurchamt = sparespurchasecdr(0)

            End If
        End While
        sparespurchasecdr.Close()
        ' Transferred spares are valued at spares_stock.pprice, matched by item name and batch
        ' code, and subtracted.
        Dim stocktransfercmd As New SqlCommand("Select sum(a.qty*b.pprice)from STOCKTRANSFERDETAILS a,spares_stock b where  b.status=0 and a.status=0 and a.tdate between @from and @to and  a.item=b.itemname and  a.bcode=b.batchcode", con.dupcon)
        stocktransfercmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        stocktransfercmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        stocktransferdr = stocktransfercmd.ExecuteReader
        While stocktransferdr.Read
            If Not IsDBNull(stocktransferdr(0)) Then
                stocktransfercost = stocktransferdr(0)

            End If
        End While
        stocktransferdr.Close()
        ' Machines sold in the period are matched to machine_stock by company, meslno and model.
        ' Their p_price is subtracted, and a sale matching several stock rows subtracts each of
        ' them.
        Dim stocktransfersalescmd As New SqlCommand("Select sum(a.p_price)from machine_stock a,machine_sale_details b where  b.status=0 and a.status=0 and b.saledate between @from and @to and  a.company=b.company and  a.meslno=b.meslno and a.model=b.model", con.dupcon)
        stocktransfersalescmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        stocktransfersalescmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        stocktransfersalesdr = stocktransfersalescmd.ExecuteReader
        While stocktransfersalesdr.Read
            If Not IsDBNull(stocktransfersalesdr(0)) Then
                stocktransfersalescost = stocktransfersalesdr(0)
            End If
        End While
        stocktransfersalesdr.Close()
        ' Spares sold are valued at the purchaseprice stored on the sales detail row, not at the
        ' stock table's price.
        Dim sparessalesreplacedcmd As New SqlCommand("Select sum(quantity*purchaseprice)from spares_sales_details  where  status=0  and saledate between @from and @to  ", con.dupcon)
        sparessalesreplacedcmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        sparessalesreplacedcmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sparessalesreplceddr = sparessalesreplacedcmd.ExecuteReader
        While sparessalesreplceddr.Read
            If Not IsDBNull(sparessalesreplceddr(0)) Then
                sparessalesreplacedcost = sparessalesreplceddr(0)
            End If
        End While
        sparessalesreplceddr.Close()
        ' Manufacturing consumption is selected by dom in the period and subtracted.
        Dim manufactureclosingcmd As New SqlCommand("SELECT   SUM(qty * pprice)  FROM   MANUFACTURIGDETAILS  WHERE   (status = 0) AND (dom between @from and @to) ", con.dupcon)
        manufactureclosingcmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        manufactureclosingcmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        manfacturingclosingdr = manufactureclosingcmd.ExecuteReader
        con.dupcon.Close()
        While manfacturingclosingdr.Read
            If Not IsDBNull(manfacturingclosingdr(0)) Then
                manucost = manfacturingclosingdr(0)


            End If
        End While
        sparessalesreplceddr.Close()
        Dim stocktransfertypecmd As New SqlCommand("Select sum(a.qty*b.pprice)from STOCKTRANSFERDETAILS a,spares_stock b inner join STOCKTRANSFERMaster s on s.id=a.id where  b.status=0 and a.status=0 and a.tdate between @from and @to and  a.item=b.itemname and  a.bcode=b.batchcode and typ=1", con.dupcon)
        stocktransfertypecmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        stocktransfertypecmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        stocktransfertypedr = stocktransfercmd.ExecuteReader
        While stocktransfertypedr.Read
            If Not IsDBNull(stocktransfertypedr(0)) Then
                stocktransfertypecost = stocktransfertypedr(0)
            End If
        End While
        stocktransfertypedr.Close()
        ' fetchmanufacture receives the pickers' DateTime values instead of their text, so its
        ' bounds keep any time part the pickers hold.
        fetchclosing = fetchmanufacture(dtpFromdate.Value, dtpTodate.Value)
        ' fetchop runs again here. For example, 50000 + 20000 + 8000 + 5000 + 0 - (15000 + 6000 +
        ' 0 + 3000) = 59000.
        totalclosing = fetchop() + spurchamt + mpurchamt + fetchclosing + stocktransfertypecost - (stocktransfersalescost + sparessalesreplacedcost + stocktransfercost + manucost)

        Return totalclosing
    End Function
    ''' <summary>
    ''' Value of machines produced in the range: the p_price sum of machine_stock rows of type 'MF'
    ''' that match a manufacturing master row with mdate in the range. Returns 0 when none match.
    ''' </summary>
    Function fetchmanufacture(ByVal fromdate As DateTime, ByVal todate As DateTime) As Double
        ' Stock and master rows are paired on company = machinename, model, and batchcode = mid;
        ' both must have status=0.
        Dim mcommand As New SqlCommand("Select sum(a.p_price) from machine_stock a,MANUFACTURINGMASTER b where a.stocktype='MF' and a.status=0 and b.status=0 and a.company=b.machinename  and a.model=b.model and a.batchcode=b.mid and b.mdate between @from and @to ", con.dupcon)
        Dim mdr As SqlDataReader
        Dim manucost As Double
        mcommand.Parameters.Add("@from", SqlDbType.DateTime, 45).Value = fromdate
        mcommand.Parameters.Add("@to", SqlDbType.DateTime, 45).Value = todate
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        mdr = mcommand.ExecuteReader
        con.dupcon.Close()
        While mdr.Read
            If Not IsDBNull(mdr(0)) Then
                manucost = mdr(0)
            End If
        End While
        Return manucost
    End Function
    ''' <summary>
    ''' Period payments = withdraw amount for non-Self paymodes + chamt of bankstate=1/checkstate=0
    ''' rows + chamt of checkstate=1/chequestatus=1 rows + stamping totals. For example, 20000 +
    ''' 3000 + 2000 + 5000 = 30000.
    ''' </summary>
    Function fetchpayment() As Double
        Dim payundstateamount As Double
        Dim chequestatecheck As Double
        Dim bankstatecheck As Double
        Dim stampingcheck As Double
        ' Withdrawals with paymode 'Self' are excluded. The two chamt queries select subsets of
        ' these same rows and add their cheque amounts on top of amount.
        Dim paymentcmd As New SqlCommand("Select sum(amount) from withdraw where wdate between @from and @to and status=0 and paymode<>'Self'", con.dupcon)
        paymentcmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        paymentcmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim paymentdr As SqlDataReader
        Dim bankstatedr As SqlDataReader
        Dim chequestatedr As SqlDataReader
        Dim stampingdr As SqlDataReader

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        paymentdr = paymentcmd.ExecuteReader
        Dim bankstatecmd As New SqlCommand("Select sum(chamt) from withdraw where wdate between @from and @to and status=0 and paymode<>'Self' and bankstate=1 and checkstate=0", con.dupcon)
        bankstatecmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        bankstatecmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        bankstatedr = bankstatecmd.ExecuteReader
        Dim chequestatecmd As New SqlCommand("Select sum(chamt) from withdraw where wdate between @from and @to and status=0 and paymode<>'Self' and checkstate=1 and chequestatus=1", con.dupcon)
        chequestatecmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        chequestatecmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        chequestatedr = chequestatecmd.ExecuteReader
        Dim stampingcmd As New SqlCommand("SELECT   Sum(totalAmt) FROM  stampingrequestMaster   WHERE   (status = 0) and reqdate  between @from And @to", con.dupcon)
        stampingcmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        ' Only the stamping query extends the to bound by a day; the withdraw queries stop at the
        ' picker's text.
        stampingcmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        stampingdr = stampingcmd.ExecuteReader
        con.dupcon.Close()
        While paymentdr.Read
            If Not IsDBNull(paymentdr(0)) Then
                payundstateamount = paymentdr(0)
            End If
        End While
        While bankstatedr.Read
            If Not IsDBNull(bankstatedr(0)) Then
                bankstatecheck = bankstatedr(0)


            End If
        End While
        While chequestatedr.Read
            If Not IsDBNull(chequestatedr(0)) Then
                chequestatecheck = chequestatedr(0)
            End If
        End While
        While stampingdr.Read
            If Not IsDBNull(stampingdr(0)) Then
                stampingcheck = stampingdr(0)


            End If
        End While
        Return payundstateamount + bankstatecheck + chequestatecheck + stampingcheck
    End Function
    ''' <summary>
    ''' Period receipts = payment paidamt + camt with cashstate=1 + camt with checkstate=1 and
    ''' chequestatus=1 + AMC amounts + stamping collections + service totals. All six queries end
    ''' one day after the to picker.
    ''' </summary>
    Function fetchreceipt() As Double
        Dim amcamount As Double
        Dim receipt As Double
        Dim bankcheck As Double
        Dim cashcheck As Double
        Dim chequestatecheck As Double
        Dim stampingcollection As Double
        Dim totalreceipt As Double
        Dim paymentdr As SqlDataReader
        Dim amcdr As SqlDataReader
        Dim bankcash As SqlDataReader
        Dim banksq As SqlDataReader
        Dim stampingdr As SqlDataReader
        Dim dccheckbookamtdr As SqlDataReader
        ' The payment table holds the receipt rows; paidamt is summed for every status=0 row in
        ' the period.
        Dim amcundstateCmd As New SqlCommand("Select sum(paidamt) from payment where pdate between @from and @to and status=0", con.dupcon)
        amcundstateCmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        amcundstateCmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        paymentdr = amcundstateCmd.ExecuteReader
        con.dupcon.Close()
        Dim cashstatecmd As New SqlCommand("Select sum(camt) from payment where pdate between @from and @to and status=0 and cashstate=1", con.dupcon)
        cashstatecmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cashstatecmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        bankcash = cashstatecmd.ExecuteReader
        con.dupcon.Close()
        Dim chequestatecmd As New SqlCommand("Select sum(camt) from payment where pdate between @from and @to and status=0 and checkstate=1 and chequestatus=1", con.dupcon)
        chequestatecmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        chequestatecmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' The cheque-state sum is stored in cashcheck and the service total in chequestatecheck.
        ' Go by the queries, not the variable names.
        banksq = chequestatecmd.ExecuteReader
        con.dupcon.Close()
        ' AMC contracts are selected by fromdate, so a contract's whole amcamount counts in the
        ' period it starts.
        Dim amccmd As New SqlCommand("SELECT   Sum(amcamount) FROM AMC_DETAILS  WHERE  (status = 0) And (fromdate between @from and @to)", con.dupcon)
        amccmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        amccmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        amcdr = amccmd.ExecuteReader
        con.dupcon.Close()
        Dim stampingcmd As New SqlCommand("SELECT   Sum(collectionamt) FROM  stampingrequest WHERE (status = 0)And reqdate  between @from And @to", con.dupcon)
        stampingcmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        stampingcmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        stampingdr = stampingcmd.ExecuteReader
        con.dupcon.Close()
        ' Service totals are selected by ServiceDate and added to receipts.
        Dim dccheckbookamtcmd As New SqlCommand("SELECT   Sum(TotAmt)   FROM SERVICE_DETAILS  WHERE   (status = 0) AND (ServiceDate BETWEEN @from AND @to)", con.dupcon)
        dccheckbookamtcmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        dccheckbookamtcmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dccheckbookamtdr = dccheckbookamtcmd.ExecuteReader
        con.dupcon.Close()
        While paymentdr.Read
            If Not IsDBNull(paymentdr(0)) Then
                receipt = paymentdr(0)

            End If
        End While
        paymentdr.Close()
        While bankcash.Read
            If Not IsDBNull(bankcash(0)) Then
                bankcheck = bankcash(0)

            End If
        End While
        bankcash.Close()
        While banksq.Read
            If Not IsDBNull(banksq(0)) Then
                cashcheck = banksq(0)

            End If
        End While
        banksq.Close()
        While amcdr.Read
            If Not IsDBNull(amcdr(0)) Then
                amcamount = amcdr(0)
            End If
        End While
        amcdr.Close()
        While stampingdr.Read
            If Not IsDBNull(stampingdr(0)) Then
                stampingcollection = stampingdr(0)
            End If
        End While
        stampingdr.Close()
        While dccheckbookamtdr.Read
            If Not IsDBNull(dccheckbookamtdr(0)) Then
                chequestatecheck = dccheckbookamtdr(0)
            End If
        End While
        dccheckbookamtdr.Close()
        ' For example, 60000 + 8000 + 5000 + 12000 + 6000 + 9000 = 100000.
        totalreceipt = receipt + bankcheck + cashcheck + amcamount + stampingcollection + chequestatecheck
        Return totalreceipt

    End Function
    ''' <summary>
    ''' Profit = (receipts + purchase discount) - (payments - sales freight + sales discount) -
    ''' (purchases + opening stock + purchase freight - sales - closing stock).
    ''' </summary>
    Function netprofit() As Double
        Dim totalprofit As Double
        Dim total As Double
        Dim totalpurchasereplace As Double
        Dim totalexp As Double
        Dim purchasfreight As Double

        ' Sales freight reduces expenses and sales discount increases them. For example, 30000 -
        ' 1000 + 3000 = 32000.
        totalexp = fetchpayment() - fetchSalesFreight() + fetchsalesDiscount()
        ' Purchase discount counts as income alongside receipts. For example, 100000 + 2000 =
        ' 102000.
        total = fetchreceipt() + fetchPurchaseDisc()
        purchasfreight = fetchPurchaseFreight()
        ' This term is negative when sales and closing stock exceed purchases, opening stock and
        ' freight. For example, 60000 + 50000 + 2000 - (90000 + 57000) = -35000.
        totalpurchasereplace = fetchPurchase() + fetchop() + purchasfreight - (fetchsales() + fetchClosingStock())
        ' With the figures above, 102000 - (32000 + -35000) = 105000. A negative goods term
        ' therefore raises profit.
        totalprofit = total - (totalexp + totalpurchasereplace)
        Return totalprofit
    End Function
    ''' <summary>
    ''' Outstanding sales for the period = SUM(actualamt) - SUM(paidamt) over status=0 rows. Returns
    ''' 0 when nothing matches or either sum is NULL.
    ''' </summary>
    Function fetchOtherReceipt() As Double
        Dim da As SqlDataAdapter
        Dim dt As DataTable
        Dim sum As Double
        Dim sum1 As Double
        sum1 = 0
        dt = New DataTable
        da = New SqlDataAdapter("SELECT  SUM(actualamt) - SUM(paidamt) AS Expr1 FROM   salesaccounts WHERE (status = 0) AND (PayDate BETWEEN @sdate AND @edate)", con.dupcon)
        da.SelectCommand.Parameters.Add("@sdate", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        da.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        da.Fill(dt)
        ' The aggregate always yields one row, so the Else branch is what handles an empty period.
        If dt.Rows.Count > 0 Then

            If Not IsDBNull(dt.Rows(0)(0)) Then


                sum = dt.Rows(0)(0)
            Else
                sum = 0
            End If
        End If
        Return sum


    End Function
    ''' <summary>
    ''' Same calculation as fetchOtherReceipt, over purchaseaccounts: the actual amount minus the
    ''' paid amount in the period, or 0.
    ''' </summary>
    Function fetchOtherPayments() As Double
        Dim da As SqlDataAdapter
        Dim dt As DataTable
        Dim sum As Double
        Dim sum1 As Double
        sum1 = 0
        dt = New DataTable
        da = New SqlDataAdapter("SELECT  SUM(actualamt) - SUM(paidamt) AS Expr1 FROM   purchaseaccounts WHERE (status = 0) AND (PayDate BETWEEN @sdate AND @edate)", con.dupcon)
        da.SelectCommand.Parameters.Add("@sdate", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        da.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        da.Fill(dt)
        If dt.Rows.Count > 0 Then

            If Not IsDBNull(dt.Rows(0)(0)) Then


                sum = dt.Rows(0)(0)
            Else
                sum = 0
            End If
        End If
        Return sum

    End Function
    ' this function fetches the sales discount of spares and mechine
    Function fetchsalesDiscount() As Double
        ' Sums discounts on machine and spares sales in the period. For example, 2000 + 1000 =
        ' 3000. netprofit adds this to expenses.
        Dim machinediscount As Double
        Dim sparesdiscount As Double
        Dim machinesalesdisccmd As New SqlCommand("Select sum(discount) from machine_sale_master where saledate between @from and @to and status=0", con.dupcon)
        machinesalesdisccmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        machinesalesdisccmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim sparessalesdiscdr As SqlDataReader
        Dim machinesalesdiscdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        machinesalesdiscdr = machinesalesdisccmd.ExecuteReader
        While machinesalesdiscdr.Read
            If Not IsDBNull(machinesalesdiscdr(0)) Then
                machinediscount = machinesalesdiscdr(0)
            End If
        End While
        Dim sparessalesdisccmd As New SqlCommand("Select sum(discount) from spares_sales_master where pdate between @from and @to and status=0", con.dupcon)
        sparessalesdisccmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        sparessalesdisccmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sparessalesdiscdr = sparessalesdisccmd.ExecuteReader
        While sparessalesdiscdr.Read
            If Not IsDBNull(sparessalesdiscdr(0)) Then
                sparesdiscount = sparessalesdiscdr(0)
            End If
        End While
        Return machinediscount + sparesdiscount
    End Function
    '' this fucntion fetches the totall sales taxamount if spares and mchines
    Function fetchsalestax() As Double
        ' Tax collected in the period: machine sales contribute taxAmt and spares sales nettaxamt.
        ' The Tax Amount row offsets this against fetchPurchasetax.
        Dim machinetaxamt As Double
        Dim sparestaxamt As Double
        Dim totaltaxamt As Double
        Dim machinesalescmd As New SqlCommand("Select sum(taxAmt) from machine_sale_master where status=0 and saledate between @from and @to", con.dupcon)
        machinesalescmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        machinesalescmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim machinesalesdr As SqlDataReader
        Dim sparessalesdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        machinesalesdr = machinesalescmd.ExecuteReader
        While machinesalesdr.Read
            If Not IsDBNull(machinesalesdr(0)) Then

                machinetaxamt = machinesalesdr(0)

            End If
        End While
        Dim sparessalescmd As New SqlCommand("Select sum(nettaxamt) from spares_sales_master where status=0 and pdate between @from and @to", con.dupcon)
        sparessalescmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        sparessalescmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sparessalesdr = sparessalescmd.ExecuteReader
        While sparessalesdr.Read
            If Not IsDBNull(sparessalesdr(0)) Then
                sparestaxamt = sparessalesdr(0)

            End If
        End While
        totaltaxamt = machinetaxamt + sparestaxamt

        Return totaltaxamt
    End Function
    ''' <summary>
    ''' Tax paid on purchases in the period: nettaxamt from both the machine and spares purchase
    ''' masters. It is subtracted from sales tax in the Tax Amount row.
    ''' </summary>
    Function fetchPurchasetax() As Double
        Dim machinepurchasecmd As New SqlCommand("Select sum(nettaxamt) from MECHINE_PURCHASE_MASTER where  status=0 and pdate between @from and @to ", con.dupcon)
        machinepurchasecmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        machinepurchasecmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim machinepurchasedr As SqlDataReader
        Dim sparepurchadr As SqlDataReader
        Dim mtaxamt As Double
        Dim storgetaxamt As Double
        Dim totaltax As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        machinepurchasedr = machinepurchasecmd.ExecuteReader
        While machinepurchasedr.Read
            If Not IsDBNull(machinepurchasedr(0)) Then
                mtaxamt = machinepurchasedr(0)

            End If
        End While
        Dim sparespurchasecmd As New SqlCommand("Select sum(nettaxamt) from spares_purchase_master where  status=0 and pdate between @from and @to ", con.dupcon)
        sparespurchasecmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        sparespurchasecmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sparepurchadr = sparespurchasecmd.ExecuteReader
        While sparepurchadr.Read
            If Not IsDBNull(sparepurchadr(0)) Then

                storgetaxamt = sparepurchadr(0)

            End If
        End While

        totaltax = mtaxamt + storgetaxamt
        Return totaltax
    End Function
    ''' <summary>
    ''' Runs the same five opening-stock queries as fetchop and adds them the same way. The Diff.In
    ''' Op Balance row uses this function, while netprofit and fetchClosingStock use fetchop.
    ''' </summary>
    Function fetchopstock() As Double
        Dim opstockamt As Double
        Dim openingstocktransfer As Double
        Dim purchasereturnsreplacedamt As Double
        Dim openingsalesreplaced As Double
        Dim totopening As Double
        Dim openingstockcapsule As Double
        Dim opstockcmd As New SqlCommand("Select sum(quantity*pprice) from SPARES_STOCK where batchcode like @batchcode and status=0", con.dupcon)
        opstockcmd.Parameters.Add("@batchcode", SqlDbType.VarChar).Value = "%OP"
        Dim opstockdr As SqlDataReader
        Dim osalesreplceddr As SqlDataReader
        Dim opstockcapsuledr As SqlDataReader
        Dim openingstocktransferdr As SqlDataReader
        Dim openingmanudr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        opstockdr = opstockcmd.ExecuteReader
        ' This copy closes the connection straight after each ExecuteReader, before the next
        ' command is prepared.
        con.dupcon.Close()
        Dim osalesreplacedcmd As New SqlCommand("Select sum(a.quantity*b.pprice) from spares_sales_details  a,SPARES_STOCK b where a.batchcode =b.batchcode and a.status=0 and a.itemname=b.itemname and a.itemcode=b.itemcode and b.status=0 and a.batchcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        osalesreplceddr = osalesreplacedcmd.ExecuteReader
        con.dupcon.Close()
        Dim openingstocktransfercmd As New SqlCommand("Select sum(a.qty*b.pprice) from STOCKTRANSFERDETAILS a,SPARES_STOCK b where a.bcode =b.batchcode and a.status=0 and a.item=b.itemname  and b.status=0 and a.bcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        openingstocktransferdr = openingstocktransfercmd.ExecuteReader
        con.dupcon.Close()
        Dim openingstockcapsulecmd As New SqlCommand("Select sum(p_price) from machine_stock  where stocktype='op' and status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        opstockcapsuledr = openingstockcapsulecmd.ExecuteReader
        con.dupcon.Close()
        Dim openingmanucmd As New SqlCommand("SELECT    SUM(qty * pprice) FROM  MANUFACTURIGDETAILS  WHERE    (status = 0) and batchcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        openingmanudr = openingmanucmd.ExecuteReader
        con.dupcon.Close()
        While opstockdr.Read
            If Not IsDBNull(opstockdr(0)) Then
                opstockamt = opstockdr(0)

            End If
        End While
        opstockdr.Close()
        While osalesreplceddr.Read

            If Not IsDBNull(osalesreplceddr(0)) Then
                openingsalesreplaced = osalesreplceddr(0)
            End If

        End While
        osalesreplceddr.Close()
        While openingstocktransferdr.Read

            If Not IsDBNull(openingstocktransferdr(0)) Then
                openingstocktransfer = openingstocktransferdr(0)
            End If

        End While
        openingstocktransferdr.Close()
        While opstockcapsuledr.Read
            If Not IsDBNull(opstockcapsuledr(0)) Then
                openingstockcapsule = opstockcapsuledr(0)
            End If
        End While
        opstockcapsuledr.Close()
        While openingmanudr.Read
            If Not IsDBNull(openingmanudr(0)) Then
                purchasereturnsreplacedamt = openingmanudr(0)
            End If
        End While
        openingmanudr.Close()
        totopening = opstockamt + openingsalesreplaced + openingstocktransfer + openingstockcapsule + purchasereturnsreplacedamt
        Return totopening
    End Function
    '' this function fetches the opening balace
    Function fetchopeningbalance() As Double
        ' Opening money position = opening cash + all bankcreation iamt + sales accounts with
        ' sstatus=1 - purchase accounts with sstatus=1, none limited by date. For example, 10000 +
        ' 50000 + 8000 - 5000 = 63000.
        Dim opeingcash As Double
        Dim bankopening As Double
        Dim receiptssales As Double
        Dim totalopeningamt As Double
        Dim paymentspurchase As Double
        ' Uses the same sstatus=1, status=0 filter as the undated first sum in fetchSunCreditors.
        Dim fcmd As New SqlCommand("Select sum(actualamt) from purchaseAccounts where sstatus=1 and status=0", con.dupcon)
        Dim fdr As SqlDataReader
        Dim fdr1 As SqlDataReader
        Dim cdr As SqlDataReader
        Dim bdr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        fdr = fcmd.ExecuteReader
        While fdr.Read
            If Not IsDBNull(fdr(0)) Then
                paymentspurchase = fdr(0)
            End If
        End While
        Dim fcmd1 As New SqlCommand("Select sum(actualamt) from salesAccounts where sstatus=1 and status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        fdr1 = fcmd1.ExecuteReader
        While fdr1.Read
            If Not IsDBNull(fdr1(0)) Then
                receiptssales = fdr1(0)

            End If
        End While
        ' As in getcashinhand, each cash row overwrites opeingcash, so the last row read supplies
        ' the amount.
        Dim ccmd As New SqlCommand("select amount from cash where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        cdr = ccmd.ExecuteReader
        While cdr.Read
            If Not IsDBNull(cdr(0)) Then
                opeingcash = cdr(0)
            End If

        End While
        Dim bcmd As New SqlCommand("select sum(iamt) from bankcreation where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        bdr = bcmd.ExecuteReader
        While bdr.Read
            If Not IsDBNull(bdr(0)) Then
                bankopening = bdr(0)
            End If
        End While
        ' Purchases on account are the only term subtracted; the other three are added.
        totalopeningamt = opeingcash + bankopening + receiptssales - paymentspurchase
        Return totalopeningamt
    End Function
    ''this function fetches the cheques which are used for sales in bank_detailsnew table. they are in mode deposit account done by sales
    Function fetchsalesCheck() As Double
        ' Sums positive sales cheque amounts in the period: Type=0, chequestatus=0, checkstate=1,
        ' cancelstate=0 and state 'false'. The result is added to Sundry Debtors.
        Dim checkamt As Double = 0
        ' The state column is compared with the text 'false', so rows where that column is NULL
        ' are not counted.
        Dim cmd As New SqlCommand("select Sum(amount) from bank_detailsnew   where status=0 and chequestatus=0 and Type=0 and  amount>0 and checkstate=1 and cancelstate=0  and state='false' and pdate between @from and @to", con.dupcon)
        Dim dr As SqlDataReader
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                checkamt = dr(0)


            End If
        End While

        Return checkamt

    End Function

    '' this function fetch the cheques which are used for purchase in bank_detailsnew table . they are in mode deposit account done by purchase
    Function fetchPurchaseCheck() As Double
        ' Purchase-side counterpart with Type=1. It has no state='false' condition, and its result
        ' is added to Sundry Creditors.
        Dim checkamt1 As Double = 0
        Dim cmd As New SqlCommand("select sum(amount) from bank_detailsnew   where status=0 and chequestatus=0 and Type=1 and  amount>0 and checkstate=1 and cancelstate=0 and pdate between @from and @to", con.dupcon)
        Dim dr As SqlDataReader
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                checkamt1 = dr(0)

            End If
        End While
        Return checkamt1

    End Function
    ''' <summary>
    ''' Sets landscape and 25-unit margins on all four sides, then prints. Page margins in
    ''' System.Drawing are in hundredths of an inch.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click

        PrintForm1.PrinterSettings.DefaultPageSettings.Landscape = True
        PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Bottom = 25
        PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Left = 25
        PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Top = 25
        PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Right = 25
        PrintForm1.Print()

    End Sub
    ''' <summary>
    ''' Machine purchases keep freight in the column fright and spares purchases in freight. The two
    ''' period sums are added, and netprofit counts them as cost.
    ''' </summary>
    Function fetchPurchaseFreight() As Double

        Dim create As Double = 0
        Dim ship As Double = 0
        Dim cmdc As New SqlCommand("Select sum(fright) from MECHINE_PURCHASE_MASTER where  status=0 and pdate between @from and @to", con.dupcon)
        Dim sdrc As SqlDataReader
        cmdc.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmdc.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdrc = cmdc.ExecuteReader
        While sdrc.Read
            If Not IsDBNull(sdrc(0)) Then
                create = sdrc(0)
            End If
        End While
        Dim cmds As New SqlCommand("Select sum(freight) from spares_purchase_master where pdate between @from and @to and status=0", con.dupcon)
        Dim sdrs As SqlDataReader
        cmds.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmds.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdrs = cmds.ExecuteReader
        While sdrs.Read
            If Not IsDBNull(sdrs(0)) Then
                ship = sdrs(0)
            End If
        End While

        Return create + ship
    End Function
    ''' <summary>
    ''' Sales-side freight, using the same fright/freight columns on the sale masters. netprofit
    ''' subtracts this from expenses.
    ''' </summary>
    Function fetchSalesFreight() As Double
        Dim create As Double = 0
        Dim ship As Double = 0
        Dim cmdc As New SqlCommand("Select sum(fright) from machine_sale_master where    status=0 and saledate between @from and @to", con.dupcon)
        Dim sdrc As SqlDataReader
        cmdc.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmdc.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdrc = cmdc.ExecuteReader
        While sdrc.Read
            If Not IsDBNull(sdrc(0)) Then
                create = sdrc(0)
            End If
        End While
        sdrc.Close()
        Dim cmds As New SqlCommand("Select sum(freight) from spares_sales_master where    status=0 and pdate between @from and @to", con.dupcon)
        Dim sdrs As SqlDataReader
        cmds.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmds.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        sdrs = cmds.ExecuteReader
        While sdrs.Read
            If Not IsDBNull(sdrs(0)) Then
                ship = sdrs(0)
            End If
        End While
        sdrs.Close()

        Return create + ship

    End Function
    ''' <summary>
    ''' Paidamt+camt is added per row before summing, so a row where either column is NULL adds
    ''' nothing. Only rows with checkstate=0 count.
    ''' </summary>
    Function fetchDcAmountCollected() As Double
        Dim total As Double = 0
        Dim cmd As New SqlCommand("SELECT    sum(Paidamt+camt)  FROM    dcqueuemaster   WHERE  (SalesDate BETWEEN @from AND @to) and checkstate=0", con.dupcon)
        Dim dr As SqlDataReader

        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                total = dr(0)
            End If
        End While
        dr.Close()
        Return total
    End Function
    ''' <summary>
    ''' Purchase discounts from the machine and spares masters in the period. netprofit adds them to
    ''' income.
    ''' </summary>
    Function fetchPurchaseDisc() As Double
        Dim cash As Double = 0
        Dim check As Double = 0
        Dim cmd As New SqlCommand("Select sum(discount) from MECHINE_PURCHASE_MASTER where status=0 and pdate between @from and @to", con.dupcon)
        Dim dr As SqlDataReader
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                cash = dr(0)
            End If
        End While
        Dim cmdn As New SqlCommand("Select sum(discount) from spares_purchase_master where status=0 and pdate between @from and @to", con.dupcon)
        Dim drn As SqlDataReader
        cmdn.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmdn.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        drn = cmdn.ExecuteReader
        While drn.Read
            If Not IsDBNull(drn(0)) Then
                check = drn(0)
            End If
        End While
        Return cash + check
    End Function
    ''' <summary>
    ''' Reads Paidamt for each row with status=1 without summing. The loop overwrites total on every
    ''' non-NULL row, so the value returned is the last such row's Paidamt, or 0 when there is none.
    ''' </summary>
    Function fetchDcAmountReturn() As Double
        Dim total As Double = 0
        Dim cmd As New SqlCommand("SELECT    Paidamt  FROM    dcqueuemaster   WHERE  (SalesDate BETWEEN @from AND @to) and status=1", con.dupcon)
        Dim dr As SqlDataReader

        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                total = dr(0)
            End If
        End While
        dr.Close()
        Return total
    End Function
End Class
