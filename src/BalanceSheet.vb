' Builds a two-sided balance sheet in the dgv grid for the period from dtpFromdate to dtpTodate,
' with liabilities in colLiabilities/colDebit and assets in colAsset/colCredit. Loading the form
' fills the start date from the financial year, then runs the same routine as the search button,
' which calls the fetch functions one by one and keeps a running total per side. Each fetch
' function runs one or more SQL aggregate queries on con.dupcon, reads the date range straight
' from the two pickers, and turns a NULL sum into 0. netprofit combines payments, receipts,
' purchases, sales, opening and closing stock into the Profit line. Every Open call is guarded by
' a Closed check, so a connection left open by an earlier function is reused rather than opened a
' second time.
Imports System.Data.SqlClient
Public Class BalanceSheet
    ''' <summary>
    ''' Every query and adapter in the form uses con.dupcon as its connection, so whether it is open
    ''' or closed carries over from one function to the next.
    ''' </summary>
    Dim con As New connectionclass
    Dim cash As New cashinhand
    Dim pl As New ProfitAndLossAccount
    Dim fc As New Finantialclass
    Dim com As New companyregisteration
    ''' <summary>
    ''' Runs when the form opens: reads the financial year, shows it in txtfyear, puts the year's
    ''' first value into the start picker, then builds the sheet at once.
    ''' </summary>
    Private Sub BalanceSheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = fc.fetch_fina_year
        Try
            ' When the returned table has no rows, Rows(0) throws IndexOutOfRangeException, and
            ' that is how an unset financial year is detected. Items 0 and 1 of the first row are
            ' joined with a slash, so values A and B show as A/B.
            txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
            dtpFromdate.Text = dt.Rows(0).Item(0)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try

        ' The sheet is built even when the year lookup failed. In that case dtpFromdate keeps
        ' whatever value it already had, and the totals start from that date.
        bntSearch_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Rebuilds the sheet: clears the grid, adds blank rows, then fills liabilities and assets,
    ''' keeping dtot1 as the liabilities total and ctot as the assets total. Each figure is fetched
    ''' once for its cell and fetched again for its total, so every query runs twice per refresh.
    ''' </summary>
    Private Sub bntSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntSearch.Click
        dgv.Rows.Clear()
        ' Both indexes come from the same NewRowIndex taken right after clearing, so ivv and iv
        ' start on the same row and the two sides sit next to each other. Liabilities use offsets
        ' +0, +1, +2 and +4, assets use +0 to +3, and both totals use +6 to +8.
        Dim ivv As Integer = dgv.NewRowIndex
        Dim iv As Integer = dgv.NewRowIndex
        ' With the start index at 0, ten rows give positions 0 to 9, which covers the highest
        ' offset, +8. Writing to a higher offset would need more rows here.
        dgv.Rows.Add(10)


        ' Liabilities
        dgv.Rows(ivv).Cells("colLiabilities").Value = "Sundry Creditors or Payable"
        ' Sundry creditors are the open purchase balance from fetchSunCreditors plus uncleared
        ' purchase cheques from fetchPurchaseCheck. For example, 5500 + 1200 shows 6700.
        dgv.Rows(ivv).Cells("colDebit").Value = fetchSunCreditors() + fetchPurchaseCheck()
        Dim dtot1 As Double = 0
        dtot1 = dtot1 + fetchSunCreditors() + fetchPurchaseCheck()

        '  Assets

        dgv.Rows(iv).Cells("colAsset").Value = "Sundry Debtors or Receivable"
        ' Sundry debtors mirror the creditors line on the sales side: the open sales balance plus
        ' pending sales cheques.
        dgv.Rows(iv).Cells("colCredit").Value = fetchSunDebtors() + fetchsalesCheck()
        Dim ctot As Double = 0
        ctot = ctot + fetchSunDebtors() + fetchsalesCheck()

        dgv.Rows(iv + 1).Cells("colAsset").Value = "Cash In hand"
        ' Cash in hand is the stored cash amount plus the net cash movement in the period.
        dgv.Rows(iv + 1).Cells("colCredit").Value = getcashinhand(com.fetch_company)
        ctot = ctot + getcashinhand(com.fetch_company)

        dgv.Rows(iv + 2).Cells("colAsset").Value = "Bank Balance"
        ' The bank balance is the net bank movement in the period plus the opening amounts of all
        ' bank accounts.
        dgv.Rows(iv + 2).Cells("colCredit").Value = getbankbalance()
        ctot = ctot + getbankbalance()

        dgv.Rows(iv + 3).Cells("colAsset").Value = "Closing Stock"
        ' Closing stock here also enters netprofit, where it reduces the expense figure.
        dgv.Rows(iv + 3).Cells("colCredit").Value = fetchClosingStock()
        ctot = ctot + fetchClosingStock()

        dgv.Rows(ivv + 1).Cells("colLiabilities").Value = "Profit"
        ' The profit goes on the liabilities side, so a loss (a negative netprofit) lowers the
        ' liabilities total.
        dgv.Rows(ivv + 1).Cells("colDebit").Value = netprofit()
        dtot1 = dtot1 + netprofit()

        dgv.Rows(ivv + 2).Cells("colLiabilities").Value = "Tax Amount"
        ' Output tax minus input tax. For example, sales tax 1800 and purchase tax 1200 give 600,
        ' and the line turns negative when purchase tax is higher.
        dgv.Rows(ivv + 2).Cells("colDebit").Value = fetchsalestax() - fetchPurchasetax()
        dtot1 = dtot1 + fetchsalestax() - fetchPurchasetax()

        dgv.Rows(ivv + 4).Cells("colLiabilities").Value = "Diff.In Op Balance"
        ' Opening stock value plus the opening balance from fetchopeningbalance. Neither is
        ' limited to the selected period by date.
        dgv.Rows(ivv + 4).Cells("colDebit").Value = fetchopstock() + fetchopeningbalance()
        dtot1 = dtot1 + fetchopstock() + fetchopeningbalance()
        ' The dashed rule, the liabilities total and the double rule sit at offsets +6, +7 and +8.
        ' The column holds text on the rule rows and a Double on the total row.
        dgv.Rows(ivv + 6).Cells("colDebit").Value = "________________"
        dgv.Rows(ivv + 7).Cells("colDebit").Value = dtot1
        dgv.Rows(ivv + 8).Cells("colDebit").Value = "================"


        ' Assets

        dgv.Rows(iv + 6).Cells("colCredit").Value = "________________"
        ' The assets total sits on the same row offset as the liabilities total, so the two sums
        ' can be compared across one grid row.
        dgv.Rows(iv + 7).Cells("colCredit").Value = ctot
        dgv.Rows(iv + 8).Cells("colCredit").Value = "================"


    End Sub
    ''' <summary>
    ''' Returns the purchase-side payable: open sstatus=1 entries of any date, plus unsettled
    ''' entries dated in the period, minus what was paid in cash and by cheque in the period. Only
    ''' purchaseaccounts rows whose purchase_no does not start with 'P', or is NULL, are counted.
    ''' The 'P' rows are summed by fetchClosingStock instead.
    ''' </summary>
    Public Function fetchSunCreditors() As Double
        Dim res As Double
        Dim res1 As Double
        Dim res2 As Double
        ' There is no date filter, so this part covers every active sstatus=1 entry ever recorded.
        ' A SUM over no rows returns NULL, and the IsDBNull check then leaves res at its default
        ' of 0.
        Dim cmd1 As New SqlCommand("Select sum(actualamt) from purchaseaccounts where  status=0 and sstatus=1 and (substring(purchase_no,1,1)<>'P' or Purchase_No IS NULL)", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader = cmd1.ExecuteReader()
        While rd.Read
            If Not IsDBNull(rd.Item(0)) Then
                res = rd.Item(0)

            End If
        End While
        ' Entries with sstatus=0 whose paydate falls in the period add their full actualamt.
        Dim cmd2 As New SqlCommand("Select (sum(actualamt)) from purchaseaccounts where  sstatus=0 and paydate between @from and @to and (substring(purchase_no,1,1)<>'P' or  (Purchase_No IS NULL) )", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = Me.dtpFromdate.Text
        ' The end bound is the picked date plus one day. With BETWEEN, this includes rows stamped
        ' at any time on the end date, and also rows stamped exactly at midnight of the next day.
        cmd2.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = Me.dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd2 As SqlDataReader = cmd2.ExecuteReader()
        While rd2.Read
            If Not IsDBNull(rd2.Item(0)) Then
                res1 = rd2.Item(0)

            End If
        End While
        ' sum(paidamt)+sum(camt) is NULL when either sum is NULL, and then res2 stays 0 instead of
        ' taking the other sum alone. This query has no status filter, unlike the two before it.
        Dim cmd3 As New SqlCommand("Select (sum(paidamt)+sum(camt)) from purchaseaccounts where   paydate between @from and @to and (substring(purchase_no,1,1)<>'P' or (Purchase_No IS NULL))", con.dupcon)
        cmd3.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = Me.dtpFromdate.Text
        cmd3.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = Me.dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd3 As SqlDataReader = cmd3.ExecuteReader()
        While rd3.Read
            If Not IsDBNull(rd3.Item(0)) Then
                res2 = rd3.Item(0)

            End If
        End While
        ' Example: res 5000, res1 2000 and res2 1500 give 5000 + 2000 - 1500 = 5500. The result
        ' goes negative when payments exceed the two sums.
        Return res + res1 - res2

    End Function
    ''' <summary>
    ''' Same three-part calculation as fetchSunCreditors, run on salesaccounts and leaving out
    ''' invoice numbers that start with 'S', which feed fetchClosingStock. The start date text is
    ''' trimmed before it is converted.
    ''' </summary>
    Public Function fetchSunDebtors() As Double
        Dim res As Double
        Dim res1 As Double
        Dim res2 As Double
        Dim cmd1 As New SqlCommand("Select sum(Actualamt) from salesaccounts where status=0 and sstatus=1 and (substring(invoiceno,1,1)<>'S' or (invoiceNo IS NULL))", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader = cmd1.ExecuteReader()
        While rd.Read
            If Not IsDBNull(rd.Item(0)) Then
                res = rd.Item(0)

            End If
        End While

        Dim cmd2 As New SqlCommand("Select sum(Actualamt) from salesaccounts where sstatus=0 and paydate between @from and @to and (substring(invoiceno,1,1)<>'S' or (invoiceNo IS NULL) ) ", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd2 As SqlDataReader = cmd2.ExecuteReader()
        While rd2.Read
            If Not IsDBNull(rd2.Item(0)) Then
                res1 = rd2.Item(0)

            End If
        End While
        Dim cmd3 As New SqlCommand("Select (sum(paidamt)+sum(camt)) from salesaccounts where  paydate between @from and @to  and (substring(invoiceno,1,1)<>'S' or (invoiceNo IS NULL))", con.dupcon)
        cmd3.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd3.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd3 As SqlDataReader = cmd3.ExecuteReader()
        While rd3.Read
            If Not IsDBNull(rd3.Item(0)) Then
                res2 = rd3.Item(0)

            End If
        End While
        ' Example: 8000 open, 3000 billed in the period and 4500 collected give 6500.
        Return res + res1 - res2
    End Function
    ''' <summary>
    ''' Returns the amount in the cash table plus cash income minus cash expense logged in
    ''' cashtransactionhistory within the period. The connection is closed after the adapter fill,
    ''' so the next function reopens it.
    ''' </summary>
    Public Function getcashinhand(ByVal company As String) As Double
        Dim amt As Double = 0
        Dim samt As Double


        ' Each row read overwrites amt, so the last active cash row supplies the amount. With no
        ' rows, amt stays 0.
        Dim scmd As New SqlCommand("select amount from cash where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rrd As SqlDataReader = scmd.ExecuteReader()
        While rrd.Read
            If Not IsDBNull(rrd.Item(0)) Then
                amt = rrd.Item(0)
            End If
        End While
        Dim ctable As New DataTable
        ' Rows whose payid is 'cashinhand' are left out. The difference of the two sums is NULL if
        ' either sum is NULL, which leaves samt at 0. For example, income 12000 and expense 9500
        ' give 2500.
        Dim cadap As New SqlDataAdapter("select sum(cashinc)-sum(cashexp) from cashtransactionhistory where status=0 and cashdate between @from and @to and payid<>'cashinhand'", con.dupcon)
        cadap.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = Me.dtpFromdate.Text
        ' Here the end bound is the picker text with no extra day, so when cashdate stores times,
        ' entries after midnight on the end date fall outside the range.
        cadap.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = Me.dtpTodate.Text
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        cadap.Fill(ctable)
        con.dupcon.Close()
        If ctable.Rows.Count > 0 Then

            If Not IsDBNull(ctable.Rows(0).Item(0)) Then
                samt = ctable.Rows(0).Item(0)
            End If
        End If
        ' Example: a cash amount of 10000 and a net movement of 2500 give 12500.
        Return amt + samt


    End Function
    ''' <summary>
    ''' Returns the net bank movement in the period from TRANSCATIONHISTORY, plus the summed iamt of
    ''' all active rows in bankcreation. The bankcreation sum has no date filter.
    ''' </summary>
    Public Function getbankbalance() As Double


        Dim Bcash As Double
        Dim Bamt As Double
        Dim btable As New DataTable

        ' Rows whose particular is 'Initial current Balance' are left out of the movement sum, and
        ' the opening amounts come from bankcreation instead. If either SUM is NULL, Bcash stays
        ' 0.
        Dim badap As New SqlDataAdapter("SELECT SUM(invest) - SUM(withdraw) as a  FROM  TRANSCATIONHISTORY  WHERE(status = 0) AND (transdate BETWEEN @from and @to) and particular<>'Initial current Balance'", con.dupcon)
        badap.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = Me.dtpFromdate.Text
        badap.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = Me.dtpTodate.Text
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        badap.Fill(btable)
        con.dupcon.Close()

        If btable.Rows.Count > 0 Then
            If Not IsDBNull(btable.Rows(0).Item(0)) Then
                Bcash = btable.Rows(0).Item(0)
            End If
        End If

        'For getting opening Amount
        Dim examt As Double = 0
        Dim bcmd As New SqlCommand("select sum(iamt) from bankcreation where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader = bcmd.ExecuteReader()
        While rd.Read
            If Not IsDBNull(rd.Item(0)) Then
                examt = rd.Item(0)
            End If
        End While
        ' Example: invest 40000, withdraw 25000 and iamt 10000 give 15000 + 10000 = 25000.
        Return Bcash + examt
    End Function
    ''' <summary>
    ''' Returns the amount column of every active cash row as a table filled through an adapter,
    ''' then closes the connection.
    ''' </summary>
    Public Function loadCapital() As DataTable
        Dim table As New DataTable
        Dim adap As New SqlDataAdapter("select amount from cash where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        adap.Fill(table)
        con.dupcon.Close()
        Return table
    End Function
    ''' <summary>
    ''' Returns the sales value for the period, made up of machine sales net of tax, spares sales
    ''' totals and dcqueue totals. Every query uses the picker text as the end bound.
    ''' </summary>
    Public Function fetchsales() As Double
        ' netamt-taxamt is computed per row, so a row with NULL in either column adds nothing to
        ' the sum.
        Dim cmd1 As New SqlCommand("Select sum(netamt-taxamt) from machine_sale_master where saledate between @from and @to and status=0", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text
        Dim res2 As Double

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd1 As SqlDataReader = cmd1.ExecuteReader()
        While rd1.Read
            If Not IsDBNull(rd1.Item(0)) Then
                res2 = rd1.Item(0)
            End If
        End While
        Dim cmd2 As New SqlCommand("Select sum(discount) from machine_sale_master where saledate between @from and @to and status=0", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim res As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd2 As SqlDataReader = cmd2.ExecuteReader()
        While rd2.Read
            If Not IsDBNull(rd2.Item(0)) Then
                res = rd2.Item(0)
            End If
        End While
        rd2.Close()
        ' Spares sales add their tamt as it is stored.
        Dim cmd3 As New SqlCommand("Select sum(tamt) from spares_sales_master where pdate between @from and @to and status=0", con.dupcon)
        cmd3.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd3.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim res1 As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd3 As SqlDataReader = cmd3.ExecuteReader()
        While rd3.Read
            If Not IsDBNull(rd3.Item(0)) Then
                res1 = rd3.Item(0)
            End If
        End While
        rd3.Close()
        Dim cmd4 As New SqlCommand("Select sum(discount) from spares_sales_master where pdate between @from and @to and status=0", con.dupcon)
        cmd4.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd4.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim res3 As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd4 As SqlDataReader = cmd4.ExecuteReader()
        While rd4.Read
            If Not IsDBNull(rd4.Item(0)) Then
                res3 = rd4.Item(0)
            End If
        End While
        rd4.Close()
        ' Active dcqueue rows with a salesDate in the period add their Total.
        Dim cmd5 As New SqlCommand("SELECT  SUM(Total) FROM dcqueue  WHERE (Status = 0) AND (salesDate BETWEEN @from  AND @to )", con.dupcon)
        cmd5.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd5.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim res4 As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd5 As SqlDataReader = cmd5.ExecuteReader()
        While rd5.Read
            If Not IsDBNull(rd5.Item(0)) Then
                res4 = rd5.Item(0)
            End If
        End While
        rd5.Close()
        con.dupcon.Close()
        ' Example: machine sales 50000, spares 12000 and queue 3000 give 65000.
        Dim tot As Double = res2 + res1 + res4
        Return tot
    End Function
    ''' <summary>
    ''' Returns purchases in the period: spares purchase tamt plus machine purchase tamt, each 0
    ''' when its sum is NULL. For example, 18000 + 30000 = 48000.
    ''' </summary>
    Public Function fetchPurchase() As Double
        Dim cmd1 As New SqlCommand("Select sum(tamt) from spares_purchase_master where pdate between @from and @to and status=0", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim res As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd1 As SqlDataReader = cmd1.ExecuteReader()
        While rd1.Read
            If Not IsDBNull(rd1.Item(0)) Then
                res = rd1.Item(0)
            End If
        End While
        Dim cmd2 As New SqlCommand("Select sum(tamt) from MECHINE_PURCHASE_MASTER where pdate between @from and @to and status=0", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim res1 As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd2 As SqlDataReader = cmd2.ExecuteReader()
        While rd2.Read
            If Not IsDBNull(rd2.Item(0)) Then
                res1 = rd2.Item(0)
            End If
        End While
        rd2.Close()
        con.dupcon.Close()
        Dim tot As Double = res + res1
        Return tot
    End Function
    ''' <summary>
    ''' Values opening stock, meaning batch codes ending in OP and machine stock of type 'op', at
    ''' purchase price by summing five aggregates. netprofit uses this function, while the Diff.In
    ''' Op Balance line uses fetchopstock, which runs the same five query texts.
    ''' </summary>
    Public Function fetchop() As Double
        Dim cmds As New SqlCommand("Select sum(quantity*pprice) from SPARES_STOCK where batchcode like @batchcode and status=0", con.dupcon)
        ' LIKE '%OP' matches any batch code that ends in OP. The pattern is passed as a parameter
        ' here and written inline in the later queries, with the same matching.
        cmds.Parameters.Add("@batchcode", SqlDbType.VarChar).Value = "%OP"

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader = cmds.ExecuteReader()

        ' Adds the quantity sold from OP batches, priced at the matching SPARES_STOCK row's
        ' pprice. The join is on batch code, item name and item code, and both sides must be
        ' active.
        Dim cmds1 As New SqlCommand("Select sum(a.quantity*b.pprice) from spares_sales_details  a,SPARES_STOCK b where a.batchcode =b.batchcode and a.status=0 and a.itemname=b.itemname and a.itemcode=b.itemcode and b.status=0 and a.batchcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd1 As SqlDataReader = cmds1.ExecuteReader()

        ' Transferred quantities from OP batches are priced the same way, but joined only on batch
        ' code and item name.
        Dim cmds2 As New SqlCommand("Select sum(a.qty*b.pprice) from STOCKTRANSFERDETAILS a,SPARES_STOCK b where a.bcode =b.batchcode and a.status=0 and a.item=b.itemname  and b.status=0 and a.bcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd2 As SqlDataReader = cmds2.ExecuteReader()

        ' Machine opening stock adds p_price once per row, with no quantity factor.
        Dim cmdm As New SqlCommand("Select sum(p_price) from machine_stock  where stocktype='op' and status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd3 As SqlDataReader = cmdm.ExecuteReader()

        ' Manufacturing detail lines drawn from OP batches add qty times pprice.
        Dim cmdins As New SqlCommand("SELECT    SUM(qty * pprice) FROM  MANUFACTURIGDETAILS  WHERE    (status = 0) and batchcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim ird As SqlDataReader = cmdins.ExecuteReader()

        con.dupcon.Close()
        Dim samt As Double
        Dim samt1 As Double
        Dim samt2 As Double
        Dim mamt As Double
        Dim mamt1 As Double

        ' Each reader yields one aggregate row. A NULL sum leaves its variable at 0, so an empty
        ' table lowers the total but does not blank it.
        While rd.Read
            If Not IsDBNull(rd.Item(0)) Then
                samt = rd.Item(0)
            End If
        End While
        rd.Close()
        While rd1.Read
            If Not IsDBNull(rd1.Item(0)) Then
                samt1 = rd1.Item(0)
            End If
        End While
        rd1.Close()
        While rd2.Read
            If Not IsDBNull(rd2.Item(0)) Then
                samt2 = rd2.Item(0)
            End If
        End While
        rd2.Close()
        While rd3.Read
            If Not IsDBNull(rd3.Item(0)) Then
                mamt = rd3.Item(0)
            End If
        End While
        rd3.Close()
        While ird.Read
            If Not IsDBNull(ird.Item(0)) Then
                mamt1 = ird.Item(0)
            End If
        End While
        ird.Close()
        Dim fres As Double
        ' Example: 20000 in stock, 5000 sold, 1000 transferred, 15000 in machines and 2000 in
        ' manufacturing give 43000.
        fres = samt + samt1 + samt2 + mamt + mamt1
        Return fres
    End Function
    ''' <summary>
    ''' Returns purchaseaccounts entries whose purchase_no starts with 'P' minus salesaccounts
    ''' entries whose invoiceno starts with 'S'. Both sides count only active rows with a paydate in
    ''' the period, with the picker text as the end bound.
    ''' </summary>
    Public Function fetchClosingStock() As Double
        Dim cmd1 As New SqlCommand("Select sum(actualamt) from PURCHASEAcCOUNTS where substring(purchase_no,1,1)='P'  and status=0 and paydate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim res1 As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd1 As SqlDataReader = cmd1.ExecuteReader()
        While rd1.Read
            If Not IsDBNull(rd1.Item(0)) Then
                res1 = rd1.Item(0)
            End If
        End While
        Dim cmd2 As New SqlCommand("Select sum(actualamt) from salesAcCOUNTS where substring(invoiceno,1,1)='S'  and status=0 and paydate between @from and @to", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim res2 As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd2 As SqlDataReader = cmd2.ExecuteReader()
        While rd2.Read
            If Not IsDBNull(rd2.Item(0)) Then
                res2 = rd2.Item(0)
            End If
        End While
        rd2.Close()

        ' Example: 'P' purchases of 10000 and 'S' sales of 7000 give 3000. The result is negative
        ' when those sales exceed those purchases.
        Return res1 - res2

    End Function
    ''' <summary>
    ''' Sums p_price of machine stock of type 'MF' whose MANUFACTURINGMASTER row has an mdate within
    ''' the given dates. Rows are matched by company to machinename, model to model, and batchcode
    ''' to mid. Unlike the other functions, it takes its range as arguments instead of reading the
    ''' pickers.
    ''' </summary>
    Public Function fetchmanufacture(ByVal fromdate As Date, ByVal todate As Date) As Double
        Dim cmd1 As New SqlCommand("Select sum(a.p_price) from machine_stock a,MANUFACTURINGMASTER b where a.stocktype='MF' and a.status=0 and b.status=0 and a.company=b.machinename  and a.model=b.model and a.batchcode=b.mid and b.mdate between @from and @to ", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime, 45).Value = fromdate
        cmd1.Parameters.Add("@to", SqlDbType.DateTime, 45).Value = todate
        Dim res1 As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd1 As SqlDataReader = cmd1.ExecuteReader()
        con.dupcon.Close()
        While rd1.Read
            If Not IsDBNull(rd1.Item(0)) Then
                res1 = rd1.Item(0)
            End If
        End While
        Return res1
    End Function
    ''' <summary>
    ''' Returns money paid out in the period: withdrawals other than 'Self', two groups of cheque
    ''' amounts chosen by bank and cheque flags, and stamping request totals.
    ''' </summary>
    Public Function fetchpayment() As Double
        ' Rows with paymode 'Self' are excluded from all three withdraw queries, and all three use
        ' the picker text as the end bound.
        Dim cmd As New SqlCommand("Select sum(amount) from withdraw where wdate between @from and @to and status=0 and paymode<>'Self'", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader = cmd.ExecuteReader()


        ' Adds chamt for rows with bankstate=1 and checkstate=0.
        Dim cmdc As New SqlCommand("Select sum(chamt) from withdraw where wdate between @from and @to and status=0 and paymode<>'Self' and bankstate=1 and checkstate=0", con.dupcon)
        cmdc.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmdc.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rdc As SqlDataReader = cmdc.ExecuteReader()
        ' Adds chamt for rows with checkstate=1 and chequestatus=1. Because the two groups require
        ' different checkstate values, no row is counted in both.
        Dim cmdc1 As New SqlCommand("Select sum(chamt) from withdraw where wdate between @from and @to and status=0 and paymode<>'Self' and checkstate=1 and chequestatus=1", con.dupcon)
        cmdc1.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmdc1.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim


        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rdc1 As SqlDataReader = cmdc1.ExecuteReader()
        Dim cmd3 As New SqlCommand("SELECT   Sum(totalAmt) FROM  stampingrequestMaster   WHERE   (status = 0) and reqdate  between @from And @to", con.dupcon)
        cmd3.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        ' Only the stamping query extends the end bound by one day.
        cmd3.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd3 As SqlDataReader = cmd3.ExecuteReader()

        con.dupcon.Close()
        Dim Famt As Double
        Dim Famtc As Double
        Dim Famtc1 As Double
        Dim Famt3 As Double
        While rd.Read
            If Not IsDBNull(rd.Item(0)) Then
                Famt = rd.Item(0)
            End If
        End While
        While rdc.Read()
            If Not IsDBNull(rdc.Item(0)) Then
                Famtc = rdc.Item(0)
            End If
        End While
        While rdc1.Read()
            If Not IsDBNull(rdc1.Item(0)) Then
                Famtc1 = rdc1.Item(0)
            End If
        End While
        While rd3.Read()
            If Not IsDBNull(rd3.Item(0)) Then
                Famt3 = rd3.Item(0)
            End If
        End While
        ' Example: 9000 withdrawn, cheques of 2000 and 3000, and 1000 in stamping give 15000.
        Return Famt + Famtc + Famtc1 + Famt3
    End Function
    ''' <summary>
    ''' Returns money received in the period as the sum of six figures: payment paidamt, two payment
    ''' camt groups chosen by flags, AMC amounts, stamping collections and service totals. Each end
    ''' bound is the picked date plus one day.
    ''' </summary>
    Public Function fetchreceipt() As Double


        Dim cmdc As New SqlCommand("Select sum(paidamt) from payment where pdate between @from and @to and status=0", con.dupcon)
        cmdc.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmdc.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rdc As SqlDataReader = cmdc.ExecuteReader()
        con.dupcon.Close()
        ' Adds camt for rows with cashstate=1.
        Dim cmdc1 As New SqlCommand("Select sum(camt) from payment where pdate between @from and @to and status=0 and cashstate=1", con.dupcon)
        cmdc1.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmdc1.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rdc1 As SqlDataReader = cmdc1.ExecuteReader()
        con.dupcon.Close()
        ' Adds camt for rows with checkstate=1 and chequestatus=1.
        Dim cmdc12 As New SqlCommand("Select sum(camt) from payment where pdate between @from and @to and status=0 and checkstate=1 and chequestatus=1", con.dupcon)
        cmdc12.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmdc12.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rdc12 As SqlDataReader = cmdc12.ExecuteReader()
        con.dupcon.Close()
        ' AMC rows are placed in the period by their fromdate, not by a payment date.
        Dim cmd2 As New SqlCommand("SELECT   Sum(amcamount) FROM AMC_DETAILS  WHERE  (status = 0) And (fromdate between @from and @to)", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Value.AddDays(1)

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd2 As SqlDataReader = cmd2.ExecuteReader()
        con.dupcon.Close()
        ' Stamping requests add their collectionamt, while fetchpayment counts totalAmt from
        ' stampingrequestMaster on the outgoing side.
        Dim cmd3 As New SqlCommand("SELECT   Sum(collectionamt) FROM  stampingrequest WHERE (status = 0)And reqdate  between @from And @to", con.dupcon)
        cmd3.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd3.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Value.AddDays(1)

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd3 As SqlDataReader = cmd3.ExecuteReader()
        con.dupcon.Close()
        ' Service rows dated in the period add their TotAmt.
        Dim cmd4 As New SqlCommand("SELECT   Sum(TotAmt)   FROM SERVICE_DETAILS  WHERE   (status = 0) AND (ServiceDate BETWEEN @from AND @to)", con.dupcon)
        cmd4.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd4.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd4 As SqlDataReader = cmd4.ExecuteReader()
        con.dupcon.Close()
        Dim Famtc As Double
        Dim Famtc1 As Double
        Dim Famtc12 As Double
        Dim Famt2 As Double
        Dim Famt3 As Double
        Dim Famt4 As Double

        While rdc.Read
            If Not IsDBNull(rdc.Item(0)) Then
                Famtc = rdc.Item(0)

            End If
        End While
        rdc.Close()
        While rdc1.Read
            If Not IsDBNull(rdc1.Item(0)) Then
                Famtc1 = rdc1.Item(0)

            End If
        End While
        rdc1.Close()
        While rdc12.Read
            If Not IsDBNull(rdc12.Item(0)) Then
                Famtc12 = rdc12.Item(0)

            End If
        End While
        rdc12.Close()
        While rd2.Read
            If Not IsDBNull(rd2.Item(0)) Then
                Famt2 = rd2.Item(0)
            End If
        End While
        rd2.Close()
        While rd3.Read
            If Not IsDBNull(rd3.Item(0)) Then
                Famt3 = rd3.Item(0)
            End If
        End While
        rd3.Close()
        While rd4.Read()
            If Not IsDBNull(rd4.Item(0)) Then
                Famt4 = rd4.Item(0)
            End If
        End While
        rd4.Close()
        ' Example: 20000 + 3000 + 2000 + 4000 + 1000 + 5000 = 35000.
        Return Famtc + Famtc1 + Famtc12 + Famt2 + Famt3 + Famt4
    End Function
    ''' <summary>
    ''' Computes the Profit line as receipts plus purchase discounts, minus payments and a net
    ''' trading expense. Each call runs its own queries, so a single netprofit call issues more than
    ''' thirty of them.
    ''' </summary>
    Public Function netprofit() As Double
        Dim payamt As Double
        Dim recamt As Double
        Dim expamt As Double
        ' Sales freight lowers the outgoing figure and sales discount raises it. For example,
        ' 20000 - 500 + 800 = 20300.
        payamt = fetchpayment() - fetchSalesFreight() + fetchsalesDiscount()
        ' Purchase discount counts as income. For example, 50000 + 1000 = 51000.
        recamt = fetchreceipt() + fetchPurchaseDisc()
        Dim pfr As Double = fetchPurchaseFreight()
        ' Purchases, opening stock and purchase freight, less sales and closing stock. For
        ' example, 30000 + 5000 + 700 - (40000 + 3000) = -7300, which reduces the total outgoing.
        expamt = fetchPurchase() + fetchop() + pfr - (fetchsales() + fetchClosingStock())


        Dim netamt As Double
        ' With the figures above, 51000 - (20300 + (-7300)) = 51000 - 13000 = 38000.
        netamt = recamt - (payamt + expamt)
        Return netamt
    End Function

    '*********************************************************************
    ''' <summary>
    ''' This function will give you the Earlier Sales amt to be received
    ''' </summary>
    ''' <returns>Double</returns>
    ''' <remarks></remarks>
    '''**********************************************************************
    Public Function fetchOtherReceipt() As Double
        Dim totalamt As Double = 0
        Dim ereceipt As Double
        Dim table As New DataTable
        ' An aggregate without GROUP BY always returns exactly one row, so an empty range shows up
        ' as NULL, which is mapped to 0 below. For example, actual 15000 and paid 9000 give 6000.
        Dim adap As New SqlDataAdapter("SELECT  SUM(actualamt) - SUM(paidamt) AS Expr1 FROM   salesaccounts WHERE (status = 0) AND (PayDate BETWEEN @sdate AND @edate)", con.dupcon)
        adap.SelectCommand.Parameters.Add("@sdate", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        adap.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        adap.Fill(table)
        If table.Rows.Count > 0 Then
            If Not IsDBNull(table.Rows(0).Item(0)) Then
                ereceipt = table.Rows(0).Item(0)
            Else
                ereceipt = 0
            End If
        End If

        Return ereceipt

    End Function
    '*********************************************************************
    ''' <summary>
    ''' This Function will give The Earlier purchase to be paid
    ''' </summary>
    ''' <returns>Double</returns>
    ''' <remarks></remarks>
    '''***********************************************************************
    Public Function fetchOtherPayments() As Double
        Dim totalamt As Double = 0
        Dim epayment As Double
        Dim table As New DataTable
        ' Same shape on purchaseaccounts: actual minus paid for active entries in the period. For
        ' example, 22000 - 17000 = 5000, or 0 when either sum is NULL.
        Dim adap As New SqlDataAdapter("SELECT  SUM(actualamt) - SUM(paidamt) AS Expr1 FROM   purchaseaccounts WHERE (status = 0) AND (PayDate BETWEEN @sdate AND @edate)", con.dupcon)
        adap.SelectCommand.Parameters.Add("@sdate", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        adap.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        adap.Fill(table)
        If table.Rows.Count > 0 Then
            If Not IsDBNull(table.Rows(0).Item(0)) Then
                epayment = table.Rows(0).Item(0)
            Else
                epayment = 0
            End If
        End If

        Return epayment
    End Function
    ''' <summary>
    ''' Returns machine sale discounts plus spares sale discounts for the period, and netprofit adds
    ''' this to the outgoing side. For example, 800 + 200 = 1000.
    ''' </summary>
    Public Function fetchsalesDiscount() As Double
        Dim cmd1 As New SqlCommand("Select sum(discount) from machine_sale_master where saledate between @from and @to and status=0", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim res As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd1 As SqlDataReader = cmd1.ExecuteReader()
        While rd1.Read
            If Not IsDBNull(rd1.Item(0)) Then
                res = rd1.Item(0)
            End If
        End While
        Dim cmd2 As New SqlCommand("Select sum(discount) from spares_sales_master where pdate between @from and @to and status=0", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim res1 As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd2 As SqlDataReader = cmd2.ExecuteReader()
        While rd2.Read
            If Not IsDBNull(rd2.Item(0)) Then
                res1 = rd2.Item(0)
            End If
        End While

        Return res + res1

    End Function
    ''' <summary>
    ''' Returns machine sale taxAmt plus spares sale nettaxamt for the period. The sheet shows this
    ''' minus fetchPurchasetax as Tax Amount.
    ''' </summary>
    Public Function fetchsalestax() As Double
        Dim cmd As New SqlCommand("Select sum(taxAmt) from machine_sale_master where status=0 and saledate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        Dim amt As Double
        While rd.Read
            If Not IsDBNull(rd.Item(0)) Then
                amt = rd.Item(0)
            End If
        End While
        ' Spares sales use their nettaxamt column, while machine sales use taxAmt.
        Dim cmd1 As New SqlCommand("Select sum(nettaxamt) from spares_sales_master where status=0 and pdate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd1 As SqlDataReader = cmd1.ExecuteReader()
        Dim amt1 As Double
        While rd1.Read
            If Not IsDBNull(rd1.Item(0)) Then
                amt1 = rd1.Item(0)
            End If
        End While
        Dim tot As Double
        tot = amt + amt1
        Return tot
    End Function
    ''' <summary>
    ''' Returns machine purchase nettaxamt plus spares purchase nettaxamt for the period, each 0
    ''' when its sum is NULL.
    ''' </summary>
    Public Function fetchPurchasetax() As Double
        Dim cmd As New SqlCommand("Select sum(nettaxamt) from MECHINE_PURCHASE_MASTER where  status=0 and pdate between @from and @to ", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        Dim amt As Double
        While rd.Read
            If Not IsDBNull(rd.Item(0)) Then
                amt = rd.Item(0)
            End If
        End While

        Dim cmd1 As New SqlCommand("Select sum(nettaxamt) from spares_purchase_master where  status=0 and pdate between @from and @to ", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd1 As SqlDataReader = cmd1.ExecuteReader()
        Dim amt1 As Double
        While rd1.Read
            If Not IsDBNull(rd1.Item(0)) Then
                amt1 = rd1.Item(0)
            End If
        End While
        Dim tot As Double
        tot = amt + amt1
        Return tot
    End Function
    ''' <summary>
    ''' Runs the same five opening-stock sums as fetchop, but closes the connection after each
    ''' ExecuteReader. The result feeds the Diff.In Op Balance line.
    ''' </summary>
    Public Function fetchopstock() As Double
        Dim cmds As New SqlCommand("Select sum(quantity*pprice) from SPARES_STOCK where batchcode like @batchcode and status=0", con.dupcon)
        cmds.Parameters.Add("@batchcode", SqlDbType.VarChar).Value = "%OP"

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader = cmds.ExecuteReader()
        con.dupcon.Close()
        Dim cmds1 As New SqlCommand("Select sum(a.quantity*b.pprice) from spares_sales_details  a,SPARES_STOCK b where a.batchcode =b.batchcode and a.status=0 and a.itemname=b.itemname and a.itemcode=b.itemcode and b.status=0 and a.batchcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd1 As SqlDataReader = cmds1.ExecuteReader()
        con.dupcon.Close()
        Dim cmds2 As New SqlCommand("Select sum(a.qty*b.pprice) from STOCKTRANSFERDETAILS a,SPARES_STOCK b where a.bcode =b.batchcode and a.status=0 and a.item=b.itemname  and b.status=0 and a.bcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd2 As SqlDataReader = cmds2.ExecuteReader()
        con.dupcon.Close()
        Dim cmdm As New SqlCommand("Select sum(p_price) from machine_stock  where stocktype='op' and status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd3 As SqlDataReader = cmdm.ExecuteReader()
        con.dupcon.Close()

        Dim cmdins As New SqlCommand("SELECT    SUM(qty * pprice) FROM  MANUFACTURIGDETAILS  WHERE    (status = 0) and batchcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim ird As SqlDataReader = cmdins.ExecuteReader()
        con.dupcon.Close()

        Dim samt As Double
        Dim samt1 As Double
        Dim samt2 As Double
        Dim mamt As Double
        Dim mamt1 As Double

        While rd.Read
            If Not IsDBNull(rd.Item(0)) Then
                samt = rd.Item(0)
            End If
        End While
        rd.Close()
        While rd1.Read
            If Not IsDBNull(rd1.Item(0)) Then
                samt1 = rd1.Item(0)
            End If
        End While
        rd1.Close()
        While rd2.Read
            If Not IsDBNull(rd2.Item(0)) Then
                samt2 = rd2.Item(0)
            End If
        End While
        rd2.Close()
        While rd3.Read
            If Not IsDBNull(rd3.Item(0)) Then
                mamt = rd3.Item(0)
            End If
        End While
        rd3.Close()
        While ird.Read
            If Not IsDBNull(ird.Item(0)) Then
                mamt1 = ird.Item(0)
            End If
        End While
        ird.Close()
        Dim fres As Double
        ' Example: 20000 + 5000 + 1000 + 15000 + 2000 = 43000.
        fres = samt + samt1 + samt2 + mamt + mamt1
        Return fres
    End Function
    ''' <summary>
    ''' Returns the cash amount plus all bank opening amounts plus the sstatus=1 sales total, minus
    ''' the sstatus=1 purchase total. None of the four queries is limited by date.
    ''' </summary>
    Public Function fetchopeningbalance() As Double
        Dim pamt As Double
        Dim samt As Double
        Dim scash As Double
        Dim bamt As Double

        ' for getting sold amount
        Dim scmd As New SqlCommand("Select sum(actualamt) from purchaseAccounts where sstatus=1 and status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader = scmd.ExecuteReader()
        While rd.Read
            If Not IsDBNull(rd.Item(0)) Then
                pamt = rd.Item(0)
            End If
        End While
        Dim scmd1 As New SqlCommand("Select sum(actualamt) from salesAccounts where sstatus=1 and status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd1 As SqlDataReader = scmd1.ExecuteReader()
        While rd1.Read
            If Not IsDBNull(rd1.Item(0)) Then
                samt = rd1.Item(0)
            End If
        End While
        'For getting cash amount
        Dim scmd2 As New SqlCommand("select amount from cash where status=0", con.dupcon)
        ' As in getcashinhand, the last active cash row read supplies scash.
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd2 As SqlDataReader = scmd2.ExecuteReader()
        While rd2.Read
            If Not IsDBNull(rd2.Item(0)) Then
                scash = rd2.Item(0)
            End If
        End While

        'For getting opening Amount
        Dim scmd3 As New SqlCommand("select sum(iamt) from bankcreation where status=0", con.dupcon)
        ' This is the same bankcreation sum that getbankbalance adds to the bank balance.
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd3 As SqlDataReader = scmd3.ExecuteReader()
        While rd3.Read
            If Not IsDBNull(rd3.Item(0)) Then
                bamt = rd3.Item(0)
            End If
        End While
        ' Example: cash 10000, bank 20000, sales 8000 and purchases 5000 give 10000 + 20000 + 8000
        ' - 5000 = 33000.
        Return scash + bamt + samt - pamt

    End Function
    ''' <summary>
    ''' Sums sales cheques (Type=0) dated in the period that are active, have chequestatus=0,
    ''' checkstate=1 and cancelstate=0, a positive amount, and state 'false'. The result is added to
    ''' sundry debtors.
    ''' </summary>
    Public Function fetchsalesCheck() As Double
        Dim cmd1 As New SqlCommand("select Sum(amount) from bank_detailsnew   where status=0 and chequestatus=0 and Type=0 and  amount>0 and checkstate=1 and cancelstate=0  and state='false' and pdate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim res1 As Double = 0
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader = cmd1.ExecuteReader
        While rd.Read
            If Not IsDBNull(rd.Item(0)) Then
                res1 = rd.Item(0)
            End If
        End While
        Return res1
    End Function
    ''' <summary>
    ''' Purchase-side counterpart with Type=1, added to sundry creditors. It does not filter on
    ''' state, so rows with any state value count.
    ''' </summary>
    Public Function fetchPurchaseCheck() As Double
        Dim cmd1 As New SqlCommand("select sum(amount) from bank_detailsnew   where status=0 and chequestatus=0 and Type=1 and  amount>0 and checkstate=1 and cancelstate=0 and pdate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim res1 As Double = 0
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader = cmd1.ExecuteReader
        While rd.Read
            If Not IsDBNull(rd.Item(0)) Then
                res1 = rd.Item(0)
            End If
        End While
        Return res1
    End Function
    ''' <summary>
    ''' Prints the form in landscape with margins of 25 on every side. Margins are measured in
    ''' hundredths of an inch, so each is a quarter inch.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintForm1.PrinterSettings.DefaultPageSettings.Landscape = True
        PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Bottom = 25
        PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Left = 25
        PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Top = 25
        PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Right = 25
        PrintForm1.Print()
    End Sub
    ''' <summary>
    ''' Returns machine purchase freight (column fright) for the period, and netprofit adds it to
    ''' the trading expense.
    ''' </summary>
    Public Function fetchPurchaseFreight() As Double
        Dim cmd As New SqlCommand("Select sum(fright) from MECHINE_PURCHASE_MASTER where  status=0 and pdate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim amt As Double = 0
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        While rd.Read
            If Not IsDBNull(rd.Item(0)) Then
                amt = rd.Item(0)
            End If
        End While
        Return amt
    End Function

    ''' <summary>
    ''' Returns machine sale fright plus spares sale freight for the period; the two tables spell
    ''' the column differently. For example, 300 + 200 = 500, which netprofit subtracts from
    ''' payments.
    ''' </summary>
    Public Function fetchSalesFreight() As Double
        Dim cmdm As New SqlCommand("Select sum(fright) from machine_sale_master where    status=0 and saledate between @from and @to", con.dupcon)
        cmdm.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmdm.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim amt As Double = 0
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rdm As SqlDataReader = cmdm.ExecuteReader()
        While rdm.Read
            If Not IsDBNull(rdm.Item(0)) Then
                amt = rdm.Item(0)
            End If
        End While
        rdm.Close()
        Dim cmds As New SqlCommand("Select sum(freight) from spares_sales_master where    status=0 and pdate between @from and @to", con.dupcon)
        cmds.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmds.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim amt1 As Double = 0
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rds As SqlDataReader = cmds.ExecuteReader()
        While rds.Read
            If Not IsDBNull(rds.Item(0)) Then
                amt1 = rds.Item(0)
            End If
        End While
        rds.Close()
        Return amt + amt1
    End Function

    ''' <summary>
    ''' Sums Paidamt+camt for dcqueuemaster rows with checkstate=0 in the period. The addition
    ''' happens per row, so a row with either value NULL adds nothing. There is no status filter.
    ''' </summary>
    Public Function fetchDcAmountCollected() As Double
        Dim cmd As New SqlCommand("SELECT    sum(Paidamt+camt)  FROM    dcqueuemaster   WHERE  (SalesDate BETWEEN @from AND @to) and checkstate=0", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim amt As Double = 0
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        While rd.Read()
            If Not IsDBNull(rd.Item(0)) Then
                amt = rd.Item(0)
            End If
        End While
        rd.Close()
        Return amt

    End Function
    ''' <summary>
    ''' Returns machine plus spares purchase discounts for the period, which netprofit counts as
    ''' receipts. For example, 600 + 400 = 1000.
    ''' </summary>
    Public Function fetchPurchaseDisc() As Double
        Dim cmd1 As New SqlCommand("Select sum(discount) from MECHINE_PURCHASE_MASTER where status=0 and pdate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim res As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd1 As SqlDataReader = cmd1.ExecuteReader()
        While rd1.Read
            If Not IsDBNull(rd1.Item(0)) Then
                res = rd1.Item(0)
            End If
        End While
        Dim cmd2 As New SqlCommand("Select sum(discount) from spares_purchase_master where status=0 and pdate between @from and @to", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim res1 As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd2 As SqlDataReader = cmd2.ExecuteReader()
        While rd2.Read
            If Not IsDBNull(rd2.Item(0)) Then
                res1 = rd2.Item(0)
            End If
        End While

        Return res + res1

    End Function
    ''' <summary>
    ''' Reads Paidamt of dcqueuemaster rows with status=1 in the period without summing them. Each
    ''' row overwrites amt, so only the last row read is returned, or 0 when there are no rows or
    ''' that value is NULL.
    ''' </summary>
    Public Function fetchDcAmountReturn() As Double
        Dim cmd As New SqlCommand("SELECT    Paidamt  FROM    dcqueuemaster   WHERE  (SalesDate BETWEEN @from AND @to) and status=1", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = Me.dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = Me.dtpTodate.Text.Trim
        Dim amt As Double = 0
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        While rd.Read()
            If Not IsDBNull(rd.Item(0)) Then
                amt = rd.Item(0)
            End If
        End While
        rd.Close()
        Return amt

    End Function

End Class
