' Builds a trading and profit-and-loss statement for the date range chosen on the form and writes
' it into the dgv grid as two-sided rows, with debit particulars and amounts on the left and
' credit ones on the right. Each fetch function runs one or more aggregate SQL queries over the
' shared connection held by con, reads a single summed value with DBNull taken as zero, and
' returns a Double or a grouped DataTable. The two click handlers combine these totals into gross
' profit or loss, then net profit or loss, then balancing total rows. Loading the form sets the
' from-date from the financial year and runs the summary search at once. The details button
' repeats the calculation and adds indented green breakdown rows per company, purpose and station.
Imports System.data.SqlClient
Imports Microsoft.Office.Interop

''' <summary>
''' Windows Forms screen holding the date pickers, the dgv statement grid and the print component.
''' All calculation state lives in local variables of the two click handlers, and each run clears
''' the grid first, so every run starts from scratch.
''' </summary>
Public Class ProfitAndLossAccount
    ''' <summary>
    ''' Shared connection wrapper. Every query uses its dupcon connection and opens it only when it
    ''' is closed, so the methods can be called in any order, whether an earlier call left it open
    ''' or closed.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Used only by the Load handler, which reads the financial year's start and end from its
    ''' fetch_fina_year table.
    ''' </summary>
    Dim fc As New Finantialclass

    ''' <summary>
    ''' Builds the summary statement in two parts. The trading section holds stocks, direct expense,
    ''' purchase, sales, the gross result and totals. The profit-and-loss section holds other
    ''' payments, other income, the gross result carried down, the net result and totals. The form's
    ''' Load handler also calls this directly.
    ''' </summary>
    Private Sub bntSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntSearch.Click
        ' Clearing first stops a second search from appending below the previous statement.
        dgv.Rows.Clear()
        ' The variable named closingStock holds fetchop's opening stock value and goes on the
        ' debit side. drtot holds fetchClosingStock's figure for the credit side.
        Dim closingStock As Double = fetchop() 'Opening stock details
        ' Purchase freight is fetched before the other totals but only shown when non-zero. It
        ' enters the gross result either way, where adding zero changes nothing.
        Dim purfrei As Double = fetchPurchaseFreight() 'PurchaseFrieghtDetails
        Dim drtot As Double = fetchClosingStock() 'closing stock
        Dim purcs As Double = fetchPurchase() 'purchase and purchaseretun
        Dim salse As Double = fetchsales() 'sales and sales retun
        Dim index As Integer
        ' NewRowIndex is read before Rows.Add because the grid inserts the added row at the
        ' position of its new-row placeholder, so index then points at the row just added. This
        ' relies on the grid showing that placeholder, since NewRowIndex is -1 otherwise.
        index = dgv.NewRowIndex
        dgv.Rows.Add()
        ' Each trading row pairs a debit item with a credit item on the same grid row, here
        ' opening stock against closing stock.
        dgv.Rows(index).Cells("colParticulers").Value() = "OPENING STOCK"
        dgv.Rows(index).Cells("colDebit").Value() = closingStock
        dgv.Rows(index).Cells("colParticulers1").Value() = "CLOSING STOCK"
        dgv.Rows(index).Cells("colCredit").Value() = drtot

        ' The Direct Expense row appears only when machine purchase freight is non-zero, so the
        ' number of rows in the trading section varies.
        If purfrei <> 0 Then
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells("colParticulers").Value() = "Direct Expense"
            dgv.Rows(index).Cells("colDebit").Value() = purfrei
        End If

        ' Purchase and Sales share one row, the same way the stock row pairs the two sides.
        index = dgv.NewRowIndex
        dgv.Rows.Add()
        dgv.Rows(index).Cells("colParticulers").Value() = "Purchase"
        dgv.Rows(index).Cells("colDebit").Value() = purcs
        dgv.Rows(index).Cells("colParticulers1").Value() = "Sales"
        dgv.Rows(index).Cells("colCredit").Value() = salse

        Dim glpro1, glpro As Double
        ' Trading debit side minus credit side. A positive result is a gross loss; zero or
        ' negative is a gross profit. Example: purchase 1000, opening stock 200, freight 50, sales
        ' 1500 and closing stock 300 give 1250 - 1800 = -550, a gross profit of 550.
        glpro = (purcs + (closingStock) + purfrei) - (salse + drtot)
        ' A gross loss balances the trading account from the credit side. Otherwise the negated
        ' value goes on the debit side as gross profit, so a result of exactly zero shows as a
        ' gross profit of 0.
        If glpro > 0 Then
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells("colParticulers1").Value() = "Gross Loss"
            dgv.Rows(index).Cells("colCredit").Value() = glpro
        Else
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells("colParticulers").Value() = "Gross Profit"
            dgv.Rows(index).Cells("colDebit").Value() = -glpro
        End If

        ' Underline row placed before the trading totals in both columns.
        index = dgv.NewRowIndex
        dgv.Rows.Add()
        dgv.Rows(index).Cells("colDebit").Value() = "_______________"
        dgv.Rows(index).Cells("colCredit").Value() = "_______________"
        ' Both branches give equal debit and credit totals. With the numbers above glpro is -550,
        ' so debit is 1000 + 200 + 550 + 50 = 1800 and credit is 1500 + 300 = 1800. A zero glpro
        ' takes the second branch and adds nothing to either side.
        If glpro < 0 Then
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells("colDebit").Value() = purcs + (closingStock) + -glpro + purfrei
            dgv.Rows(index).Cells("colCredit").Value() = salse + drtot
        Else
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells("colDebit").Value() = (purcs) + (closingStock) + purfrei
            dgv.Rows(index).Cells("colCredit").Value() = (salse) + (drtot) + (glpro)
        End If

        ' Double-rule row closing the trading section. The Rows.Add after it leaves a blank spacer
        ' before the profit-and-loss section.
        index = dgv.NewRowIndex
        dgv.Rows.Add()
        dgv.Rows(index).Cells("colDebit").Value() = "============"
        dgv.Rows(index).Cells("colCredit").Value() = "============="
        dgv.Rows.Add()
        'NET PROFIT&LOSS CALCULATION

        Dim a, d, netpro, netloss As Double

        '        NET LOSS=total incoming amount-total outgoing amount+stock value
        a = (fetchpayment()) - (fetchSalesFreight()) + fetchsalesDiscount() + fetchOtherPayments() 'Total OutGoing amount
        Dim s, nets As Double
        ' a (computed just above) is payments minus sales freight plus sales discount plus other
        ' payments. s adds receipts, purchase discounts and other receipts. Both cover the chosen
        ' range and drive the net calculation below.
        s = (fetchreceipt()) + fetchPurchaseDisc() + fetchOtherReceipt() 'Total Incoming Amount

        ' The whole profit-and-loss section is skipped when both totals are zero. In that case the
        ' gross result is not carried down and no net figure or totals are shown.
        If a <> 0 Or s <> 0 Then
            index = dgv.NewRowIndex
            ' i remembers the first profit-and-loss row, so later entries can be placed beside it
            ' on the other side.
            Dim i As Integer = index
            dgv.Rows.Add()
            If a <> 0 Then
                ' Other Payments appears only for a non-zero a. Otherwise row i keeps an empty
                ' debit side, which the gross profit branch may still fill on the credit side.
                dgv.Rows(index).Cells("colParticulers").Value() = "Other Payments"
                dgv.Rows(index).Cells("colDebit").Value() = a
            End If

            ' Other Income is written on the row after i, and gross profit on row i itself, so the
            ' two sides line up. Other Payments and Gross Profit share the first row, and Other
            ' Income and a gross loss share the second.
            If s > 0 Then

                dgv.Rows.Add()
                dgv.Rows(i + 1).Cells("colParticulers1").Value() = "Other Income"
                dgv.Rows(i + 1).Cells("colCredit").Value() = s
            End If

            ' A gross loss is carried down on the debit side of row i + 1. A row is added first so
            ' that row exists even when no Other Income row was added. glpro1 and d keep the
            ' carried-down amount for whichever side received it; the other stays 0 for the
            ' totals.
            If glpro > 0 Then

                dgv.Rows.Add()
                dgv.Rows(i + 1).Cells("colParticulers").Value() = "Gross Loss"
                dgv.Rows(i + 1).Cells("colDebit").Value() = glpro
                glpro1 = glpro
            Else
                ' Gross profit sits on the credit side of row i, beside Other Payments, and d
                ' keeps it for the credit total.
                dgv.Rows(i).Cells("colParticulers1").Value() = "Gross Profit"
                dgv.Rows(i).Cells("colCredit").Value() = -glpro
                d = -glpro
            End If
            index = dgv.NewRowIndex
            ' Net result is income minus expenses plus gross profit, since glpro is negative for a
            ' profit. With a = 300, s = 100 and glpro = -550: 100 - (300 - 550) = 350, a net
            ' profit shown on the debit side as the balancing figure.
            nets = s - (a + glpro)
            ' Zero goes to the Net Loss branch and shows a loss of 0. netpro and netloss keep the
            ' side each amount went to, for the totals.
            If nets > 0 Then
                dgv.Rows.Add()
                dgv.Rows(index).Cells("colParticulers").Value() = "Net Profit"
                dgv.Rows(index).Cells("colDebit").Value() = nets
                netpro = (nets)

            Else
                dgv.Rows.Add()
                dgv.Rows(index).Cells("colParticulers1").Value() = "Net Loss"
                netloss = -nets
                dgv.Rows(index).Cells("colCredit").Value() = -nets
            End If
            ' Underline row above the profit-and-loss totals.
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells("colDebit").Value() = "_____________"
            dgv.Rows(index).Cells("colCredit").Value() = "_____________"
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            ' Balancing totals. With the example, debit is 300 + 0 + 350 = 650 and credit is 100 +
            ' 550 + 0 = 650. At most one of glpro1 and d, and at most one of netpro and netloss,
            ' is non-zero.
            dgv.Rows(index).Cells("colDebit").Value() = (a) + (glpro1) + (netpro)
            dgv.Rows(index).Cells("colCredit").Value() = (s) + (d) + (netloss)
            index = dgv.NewRowIndex
            dgv.Rows(index).Cells("colDebit").Value() = "============"
            dgv.Rows(index).Cells("colCredit").Value() = "============="
        End If
    End Sub

    ''' <summary>
    ''' Sales total for the range: machine sales net of tax, plus spares sales amounts, plus DC
    ''' queue totals, each limited to status 0 rows.
    ''' </summary>
    Function fetchsales() As Double
        ' SUM over no matching rows returns a single NULL row, which the IsDBNull check turns into
        ' 0. The same read pattern recurs in every fetch function below.
        Dim cmd As New SqlCommand("Select sum(netamt-taxamt) from machine_sale_master where saledate between @from and @to and status=0", con.dupcon)
        ' The pickers' Text is passed as the DateTime parameter value and converted when the
        ' command runs. BETWEEN includes both ends, so a date-only to-value stops at midnight of
        ' the end date. The functions that pass Value.AddDays(1) instead take in the whole final
        ' day.
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        con.dupcon.Close()
        ' The local stays 0 unless a non-null sum is read, so a query with no matching rows
        ' contributes nothing.
        Dim machinesale As Double = 0
        While (dr.Read)
            If Not IsDBNull(dr(0)) Then
                machinesale = dr(0)
            End If
        End While
        dr.Close()
        Dim cmd1 As New SqlCommand("Select sum(discount) from machine_sale_master where saledate between @from and @to and status=0", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr11 As SqlDataReader = cmd1.ExecuteReader
        con.dupcon.Close()
        Dim disamt As Double = 0
        While (dr11.Read)
            If Not IsDBNull(dr11(0)) Then
                disamt = dr11(0)
            End If
        End While
        dr11.Close()
        ' Spares sales are filtered by pdate, whereas machine sales use saledate.
        Dim cmd2 As New SqlCommand("Select sum(tamt) from spares_sales_master where pdate between @from and @to and status=0", con.dupcon) 'Spares Sales Details
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader = cmd2.ExecuteReader
        con.dupcon.Close()
        Dim saleadd As Double = 0
        While (dr1.Read)
            If Not IsDBNull(dr1(0)) Then
                saleadd = dr1(0)
            End If
        End While
        dr1.Close()
        Dim cmd3 As New SqlCommand("Select sum(discount) from spares_sales_master where pdate between @from and @to and status=0", con.dupcon)
        cmd3.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd3.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr13 As SqlDataReader = cmd3.ExecuteReader
        con.dupcon.Close()
        Dim disamt1 As Double = 0
        While (dr13.Read)
            If Not IsDBNull(dr13(0)) Then
                disamt1 = dr13(0)
            End If
        End While
        dr13.Close()

        Dim cmd12 As New SqlCommand("SELECT  SUM(Total) FROM dcqueue  WHERE (Status = 0) AND (salesDate BETWEEN @from  AND @to )", con.dupcon)
        cmd12.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd12.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr12 As SqlDataReader = cmd12.ExecuteReader
        con.dupcon.Close()
        Dim dcsales As Double = 0
        While (dr12.Read)
            If Not IsDBNull(dr12(0)) Then
                dcsales = dr12(0)
            End If
        End While
        dr12.Close()

        ' Only the three sales amounts are summed. For example 5000 machine, 1200 spares and 300
        ' DC give 6500.
        fetchsales = machinesale + saleadd + dcsales 'adding machine and spares sale
    End Function
    ''' <summary>
    ''' Purchase total for the range: spares purchase amounts plus machine purchase amounts, status
    ''' 0 only. Each part defaults to 0 when its SUM is NULL.
    ''' </summary>
    Function fetchPurchase() As Double
        Dim cmd2 As New SqlCommand("Select sum(tamt) from spares_purchase_master where pdate between @from and @to and status=0", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader = cmd2.ExecuteReader
        con.dupcon.Close()
        Dim purcha As Double = 0
        While (dr1.Read)
            If Not IsDBNull(dr1(0)) Then
                purcha = dr1(0)
            End If
        End While
        dr1.Close()
        ' Machine purchases come from MECHINE_PURCHASE_MASTER by pdate, the same table that
        ' fetchPurchaseFreight and fetchPurchaseDisc read.
        Dim cmd3 As New SqlCommand("Select sum(tamt) from MECHINE_PURCHASE_MASTER where pdate between @from and @to and status=0", con.dupcon)
        cmd3.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd3.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr2 As SqlDataReader = cmd3.ExecuteReader
        con.dupcon.Close()
        Dim purchamechine As Double = 0
        While (dr2.Read)
            If Not IsDBNull(dr2(0)) Then
                purchamechine = dr2(0)
            End If
        End While
        dr2.Close()
        fetchPurchase = purcha + purchamechine
    End Function

    ''' <summary>
    ''' Opening stock value, not limited by the date range. It adds five parts: active spares stock
    ''' in batches ending in OP at quantity times purchase price; OP-batch spares sold and OP-batch
    ''' stock transferred, valued at the stock price; machine stock of type op; and OP-batch
    ''' manufacturing details.
    ''' </summary>
    Function fetchop() As Double
        Dim cmd12 As New SqlCommand("Select sum(quantity*pprice) from SPARES_STOCK where batchcode like @batchcode and status=0", con.dupcon)
        ' The parameter carries the wildcard pattern, so this query matches the same batch codes
        ' as the literal '%OP' in the later queries.
        cmd12.Parameters.Add("@batchcode", SqlDbType.VarChar).Value = "%OP"
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr12 As SqlDataReader = cmd12.ExecuteReader
        con.dupcon.Close()
        Dim op As Double = 0
        Dim spop As Double = 0
        Dim stransop As Double = 0
        Dim mop As Double = 0
        Dim manu As Double = 0

        ' Sale lines are matched to stock rows on batch code, item name and item code, and each
        ' sold quantity is valued at the stock row's purchase price.
        Dim cmd122 As New SqlCommand("Select sum(a.quantity*b.pprice) from spares_sales_details  a,SPARES_STOCK b where a.batchcode =b.batchcode and a.status=0 and a.itemname=b.itemname and a.itemcode=b.itemcode and b.status=0 and a.batchcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr122 As SqlDataReader = cmd122.ExecuteReader
        con.dupcon.Close()
        ' Transfers are matched to stock rows on batch code and item name only, with no item code
        ' condition.
        Dim cmd1222 As New SqlCommand("Select sum(a.qty*b.pprice) from STOCKTRANSFERDETAILS a,SPARES_STOCK b where a.bcode =b.batchcode and a.status=0 and a.item=b.itemname  and b.status=0 and a.bcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1222 As SqlDataReader = cmd1222.ExecuteReader
        con.dupcon.Close()
        ' Machine opening stock is identified by stocktype 'op' rather than by a batch code
        ' pattern.
        Dim cmd2 As New SqlCommand("Select sum(p_price) from machine_stock  where stocktype='op' and status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader = cmd2.ExecuteReader
        con.dupcon.Close()
        Dim cmd3 As New SqlCommand("SELECT    SUM(qty * pprice) FROM  MANUFACTURIGDETAILS  WHERE    (status = 0) and batchcode like '%OP'", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader = cmd3.ExecuteReader
        con.dupcon.Close()
        ' All five readers are opened before any is read. Each is then drained into its own local
        ' and closed.
        While (dr12.Read)
            If Not IsDBNull(dr12(0)) Then
                op = dr12(0)
            End If
        End While
        While (dr122.Read)
            If Not IsDBNull(dr122(0)) Then
                spop = dr122(0)
            End If
        End While
        While (dr1222.Read)
            If Not IsDBNull(dr1222(0)) Then
                stransop = dr1222(0)
            End If
        End While
        While (dr.Read)
            If Not IsDBNull(dr(0)) Then
                mop = dr(0)
            End If
        End While
        While (dr1.Read)
            If Not IsDBNull(dr1(0)) Then
                manu = dr1(0)
            End If
        End While
        dr12.Close()
        dr122.Close()
        dr1222.Close()
        dr.Close()
        dr1.Close()
        ' Sum of the five parts. fetchClosingStock calls this function again, so one search runs
        ' these queries twice.
        fetchop = op + spop + stransop + mop + manu
    End Function

    ''' <summary>
    ''' Value of machines produced in the given range: machine_stock rows of type MF matched to
    ''' manufacturing masters on machine name, model and batchcode = mid, filtered by the master's
    ''' mdate. Unlike most functions here, it takes the dates as arguments.
    ''' </summary>
    Function fetchmanufacture(ByVal fromdate As DateTime, ByVal todate As DateTime) As Double
        Dim amt As Double = 0
        Dim cmd As New SqlCommand("Select sum(a.p_price) from machine_stock a,MANUFACTURINGMASTER b where a.stocktype='MF' and a.status=0 and b.status=0 and a.company=b.machinename  and a.model=b.model and a.batchcode=b.mid and b.mdate between @from and @to ", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime, 45).Value = fromdate
        cmd.Parameters.Add("@to", SqlDbType.DateTime, 45).Value = todate

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        con.dupcon.Close()
        While (dr.Read)
            If Not IsDBNull(dr(0)) Then
                amt = dr(0)
            End If
        End While
        dr.Close()
        Return amt
    End Function
    ''' <summary>
    ''' Fills the financial year text and start date, then runs the summary search so the statement
    ''' appears as soon as the form opens.
    ''' </summary>
    Private Sub ProfitAndLossAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        ' Row 0 is expected to hold the year's start in column 0 and its end in column 1.
        dt = fc.fetch_fina_year
        Try
            txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
            dtpFromdate.Value = dt.Rows(0).Item(0)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try
        bntSearch_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Closing stock is opening stock plus machine purchases, spares purchases and manufactured
    ''' machines, minus machines sold, spares sold, stock transferred and manufacturing components
    ''' used. All movements are limited to the range.
    ''' </summary>
    Function fetchClosingStock() As Double
        Dim amt As Double = 0
        ' Machine purchases are valued from purchase detail price by pdate.
        Dim cmd As New SqlCommand("Select sum(price)from MECHINE_PURCHASE_DETAILS where  status=0 and pdate between @from and @to", con.dupcon) 'available stock check
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        con.dupcon.Close()
        Dim macpur As Double = 0
        While (dr.Read)
            If Not IsDBNull(dr(0)) Then
                macpur = dr(0)
            End If
        End While
        dr.Close()
        ' Spares purchases are valued at quantity times purchase price.
        Dim cmd1 As New SqlCommand("Select sum(quantity*purchaseprice)from SPARES_PURCHASE_DETAILS  where  status=0 and pdate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader = cmd1.ExecuteReader
        con.dupcon.Close()
        Dim spacur As Double = 0
        While (dr1.Read)
            If Not IsDBNull(dr1(0)) Then
                spacur = dr1(0)
            End If
        End While
        dr1.Close()

        ' Transfers in the range are valued at the spares stock purchase price, matched on item
        ' name and batch code.
        Dim cmd2 As New SqlCommand("Select sum(a.qty*b.pprice)from STOCKTRANSFERDETAILS a,spares_stock b where  b.status=0 and a.status=0 and a.tdate between @from and @to and  a.item=b.itemname and  a.bcode=b.batchcode", con.dupcon) 'available stock check
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr2 As SqlDataReader = cmd2.ExecuteReader
        con.dupcon.Close()
        Dim strnsfer As Double = 0
        While (dr2.Read)
            If Not IsDBNull(dr2(0)) Then
                strnsfer = dr2(0)
            End If
        End While
        dr2.Close()


        ' Sold machines are matched to stock rows by company, meslno and model, valued at the
        ' stock purchase price, with the sale detail date deciding the range.
        Dim cmd3 As New SqlCommand("Select sum(a.p_price)from machine_stock a,machine_sale_details b where  b.status=0 and a.status=0 and b.saledate between @from and @to and  a.company=b.company and  a.meslno=b.meslno and a.model=b.model", con.dupcon)
        cmd3.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd3.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr3 As SqlDataReader = cmd3.ExecuteReader
        con.dupcon.Close()
        Dim cursaleM As Double = 0
        While (dr3.Read)
            If Not IsDBNull(dr3(0)) Then
                cursaleM = dr3(0)
            End If
        End While
        dr3.Close()

        ' Spares sold are valued at quantity times the purchase price stored on the sale line.
        Dim cmd4 As New SqlCommand("Select sum(quantity*purchaseprice)from spares_sales_details  where  status=0  and saledate between @from and @to  ", con.dupcon) 'sale count
        cmd4.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd4.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr4 As SqlDataReader = cmd4.ExecuteReader
        con.dupcon.Close()
        Dim cursaleS As Double = 0
        While (dr4.Read)
            If Not IsDBNull(dr4(0)) Then
                cursaleS = dr4(0)
            End If
        End While
        dr4.Close()
        ' Manufacturing detail lines dated by dom within the range. Their quantity times price is
        ' subtracted as stock used.
        Dim cmd5 As New SqlCommand("SELECT   SUM(qty * pprice)  FROM   MANUFACTURIGDETAILS  WHERE   (status = 0) AND (dom between @from and @to) ", con.dupcon)
        cmd5.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd5.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr5 As SqlDataReader = cmd5.ExecuteReader
        con.dupcon.Close()
        Dim cursaleMg As Double = 0
        While (dr5.Read)
            If Not IsDBNull(dr5(0)) Then
                cursaleMg = dr5(0)
            End If
        End While
        dr4.Close()
        ' Passes the pickers' DateTime values directly rather than their text.
        Dim manu As Double = fetchmanufacture(dtpFromdate.Value, dtpTodate.Value)
        ' Example: opening 200, machine purchases 500, spares purchases 300 and manufactured 100,
        ' against sold machines 400, sold spares 150, transfers 50 and components 80, gives 1100 -
        ' 680 = 420.
        amt = fetchop() + macpur + spacur + manu - (cursaleM + cursaleS + strnsfer + cursaleMg)
        Return amt
    End Function
    ''' <summary>
    ''' Cost value of items sold in the range: sales lines joined to stockreport on batch code,
    ''' company, subcategory and item, valued at quantity times stock price.
    ''' </summary>
    Function fetchSaledStockvalue() As Double
        Dim valueclo As Double = 0
        Dim cmd6 As New SqlCommand("Select sum(a.qty*b.p_price)from salesdetails a,stockreport b where   a.bcode =b.batchcode and a.status=0 and a.company=b.company and a.subcategory=b.subcategory and a.item=b.item and b.status=0 and a.sop between @from and @to", con.dupcon)
        cmd6.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd6.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr6 As SqlDataReader = cmd6.ExecuteReader
        While (dr6.Read)
            If Not IsDBNull(dr6(0)) Then
                valueclo = dr6(0)
            End If
        End While
        dr6.Close()
        Return valueclo
    End Function

    ''' <summary>
    ''' Outgoing payments for the range are the sum of four parts. First, withdraw amounts other
    ''' than Self. Second, cheque amounts of bank-state withdrawals with checkstate 0. Third, cheque
    ''' amounts of cleared cheques (checkstate 1, chequestatus 1). Fourth, stamping request totals.
    ''' </summary>
    Function fetchpayment() As Double
        Dim amt As Double = 0
        Dim mach As Double = 0
        Dim spar As Double = 0
        Dim amcamount As Double = 0

        ' paymode 'Self' rows are left out of this query and of every other withdraw query in this
        ' class.
        Dim cmd As New SqlCommand("Select sum(amount) from withdraw where wdate between @from and @to and status=0 and paymode<>'Self'", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        con.dupcon.Close()

        Dim cmd6 As New SqlCommand("Select sum(chamt) from withdraw where wdate between @from and @to and status=0 and paymode<>'Self' and bankstate=1 and checkstate=0", con.dupcon)
        cmd6.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd6.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr6 As SqlDataReader = cmd6.ExecuteReader
        con.dupcon.Close()
        Dim cmd1 As New SqlCommand("Select sum(chamt) from withdraw where wdate between @from and @to and status=0 and paymode<>'Self' and checkstate=1 and chequestatus=1", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader = cmd1.ExecuteReader
        con.dupcon.Close()


        ' Only the stamping query ends at the day after the to-date, so requests made at any time
        ' on the final day are included.
        Dim cmd3 As New SqlCommand("SELECT   Sum(totalAmt) FROM  stampingrequestMaster   WHERE   (status = 0) and reqdate  between @from And @to", con.dupcon)
        cmd3.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd3.Parameters.Add("@to", SqlDbType.DateTime).Value = (dtpTodate.Value.AddDays(1))
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr3 As SqlDataReader = cmd3.ExecuteReader
        con.dupcon.Close()

        While (dr.Read)
            If Not IsDBNull(dr(0)) Then
                amt = dr(0)
            End If
        End While
        dr.Close()

        While (dr6.Read)
            If Not IsDBNull(dr6(0)) Then
                spar = dr6(0)
            End If
        End While
        dr6.Close()

        While (dr1.Read)
            If Not IsDBNull(dr1(0)) Then
                mach = dr1(0)
            End If
        End While
        dr1.Close()

        While (dr3.Read)
            If Not IsDBNull(dr3(0)) Then
                amcamount = dr3(0)
            End If
        End While
        dr3.Close()
        ' Example: 800 in amounts, 120 bank cheques, 80 cleared cheques and 50 stamping give 1050.
        fetchpayment = amt + spar + mach + amcamount
    End Function

    ''' <summary>
    ''' For one station name, sums payment cheque amounts (camt) with cashstate 1 plus those of
    ''' cleared cheques. The details view adds this to each station's paid amount.
    ''' </summary>
    Function fetchreceiptdetailsBankamt(ByVal purpose As String) As Double
        Dim res1 As Double = 0

        'Bank Payment
        Dim sap1 As New SqlDataAdapter("Select sum(camt) from payment where  status=0 and pdate between @from and @to and stationname=@stationname and cashstate=1", con.dupcon)
        sap1.SelectCommand.Parameters.Add("@stationname", SqlDbType.VarChar, 200).Value = purpose
        sap1.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 20).Value = dtpFromdate.Text.Trim
        ' The cashstate query runs to the day after the to-date, while the cleared-cheque query
        ' below stops at the to-date text.
        sap1.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 20).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader = sap1.SelectCommand.ExecuteReader
        con.dupcon.Close()
        While (dr1.Read)
            If Not IsDBNull(dr1(0)) Then
                res1 = dr1(0)
            End If
        End While
        Dim sap2 As New SqlDataAdapter("Select sum(camt) from payment where  status=0 and pdate between @from and @to and stationname=@stationname and Checkstate=1 and chequestatus=1", con.dupcon)
        sap2.SelectCommand.Parameters.Add("@stationname", SqlDbType.VarChar, 200).Value = purpose
        sap2.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 20).Value = dtpFromdate.Text.Trim
        sap2.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 20).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr2 As SqlDataReader = sap2.SelectCommand.ExecuteReader
        con.dupcon.Close()
        ' An unassigned Double starts at 0, so a NULL sum leaves checkres at 0.
        Dim checkres As Double
        While (dr2.Read)
            If Not IsDBNull(dr2(0)) Then
                checkres = dr2(0)
            End If
        End While
        Return res1 + checkres
    End Function

    ''' <summary>
    ''' Withdraw amounts other than Self for the range, grouped by purpose. Column 0 is the purpose
    ''' and column 1 its sum. The details view lists one green row per purpose.
    ''' </summary>
    Function fetchpaymentdetails() As DataTable
        Dim saletot As Double = 0
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        da = New SqlDataAdapter("Select purpose,sum(amount) from withdraw where wdate between @from and @to and status=0 and paymode<>'Self' group by purpose", con.dupcon)
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        con.dupcon.Close()
        ' Fill opens a closed connection itself and closes it again, so the Close just above does
        ' not stop the query.
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Total incoming amount: paid amounts, cash-state cheque amounts and cleared cheque amounts
    ''' from payment, plus AMC amounts by fromdate, stamping collections and service totals. Every
    ''' query here ends at the day after the to-date.
    ''' </summary>
    Function fetchreceipt() As Double
        Dim res1 As Double = 0
        Dim sap As New SqlCommand("Select sum(paidamt) from payment where pdate between @from and @to and status=0", con.dupcon)
        sap.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        sap.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim sdr As SqlDataReader = sap.ExecuteReader
        con.dupcon.Close()

        ' Cheque amounts are split into cash-state rows and cleared cheques, each summed by its
        ' own query and added to the paid amounts.
        Dim sap1 As New SqlCommand("Select sum(camt) from payment where pdate between @from and @to and status=0 and cashstate=1", con.dupcon)
        sap1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        sap1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim sdr1 As SqlDataReader = sap1.ExecuteReader
        con.dupcon.Close()

        Dim sap2 As New SqlCommand("Select sum(camt) from payment where pdate between @from and @to and status=0 and checkstate=1 and chequestatus=1", con.dupcon)
        sap2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        sap2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim sdr2 As SqlDataReader = sap2.ExecuteReader
        con.dupcon.Close()

        'Collect all AMC Collections



        Dim camc As New SqlCommand("SELECT   Sum(amcamount) FROM AMC_DETAILS  WHERE  (status = 0) And (fromdate between @from and @to)", con.dupcon)
        ' AMC collections are dated by their fromdate, so a contract counts in the range in which
        ' it starts.
        camc.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        camc.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim amcdr2 As SqlDataReader = camc.ExecuteReader
        con.dupcon.Close()

        '---stamo request paid amount fetch
        Dim sap4 As New SqlCommand("SELECT   Sum(collectionamt) FROM  stampingrequest WHERE (status = 0)And reqdate  between @from And @to", con.dupcon)
        ' Stamping collections read collectionamt from stampingrequest, while fetchpayment reads
        ' totalAmt from stampingrequestMaster.
        sap4.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        sap4.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim sdr4 As SqlDataReader = sap4.ExecuteReader
        con.dupcon.Close()
        '---end stamp
        Dim cmdServ As New SqlCommand("SELECT   Sum(TotAmt)   FROM SERVICE_DETAILS  WHERE   (status = 0) AND (ServiceDate BETWEEN @from AND @to)", con.dupcon)
        ' Service income is the TotAmt of service details dated in the range.
        cmdServ.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmdServ.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim drserv As SqlDataReader = cmdServ.ExecuteReader
        con.dupcon.Close()

        'End amc collection

        While (sdr.Read)
            If Not IsDBNull(sdr(0)) Then
                res1 = sdr(0)
            End If
        End While
        sdr.Close()
        Dim ch1 As Double = 0
        While (sdr1.Read)
            If Not IsDBNull(sdr1(0)) Then
                ch1 = sdr1(0)
            End If
        End While
        sdr1.Close()
        Dim checkres As Double = 0
        While (sdr2.Read)
            If Not IsDBNull(sdr2(0)) Then
                checkres = sdr2(0)
            End If
        End While
        sdr2.Close()
        Dim amcres As Double = 0
        While (amcdr2.Read)
            If Not IsDBNull(amcdr2(0)) Then
                amcres = amcdr2(0)
            End If
        End While
        amcdr2.Close()

        Dim stampingres As Double = 0
        While (sdr4.Read)
            If Not IsDBNull(sdr4(0)) Then
                stampingres = sdr4(0)
            End If
        End While
        sdr4.Close()

        Dim servres As Double = 0
        While (drserv.Read)
            If Not IsDBNull(drserv(0)) Then
                servres = drserv(0)
            End If
        End While
        drserv.Close()

        ' Example: paid 2000, cash cheques 300, cleared 200, AMC 400, stamping 100 and service 250
        ' give 3250.
        Return res1 + ch1 + checkres + amcres + stampingres + servres
    End Function

    ''' <summary>
    ''' Paid amounts per station name for the range, with column 0 the name and column 1 the sum. It
    ''' feeds the income breakdown rows in the details view.
    ''' </summary>
    Function fetchreceiptdetails() As DataTable
        Dim saletot As Double = 0
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        da = New SqlDataAdapter("Select stationname,sum(paidamt) from payment where pdate between @from and @to and status=0 group by stationname", con.dupcon)
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' The connection is opened before Fill, and Fill leaves an already open connection open,
        ' so it stays open for the next caller's state check.
        da.Fill(dt)
        Return dt
    End Function
    Function fetchOtherReceipt() As Double
        Dim da As SqlDataAdapter
        Dim dtotal As Double
        Dim res As Double = 0
        Dim dt As New DataTable
        ' The query gives total actual amount minus total paid across active salesaccounts rows in
        ' the range. It yields NULL when no row matches.
        da = New SqlDataAdapter("SELECT  SUM(actualamt) - SUM(paidamt) AS Expr1 FROM   salesaccounts WHERE (status = 0) AND (PayDate BETWEEN @sdate AND @edate)", con.dupcon)
        da.SelectCommand.Parameters.Add("@sdate", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        da.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt.Rows(0).Item(0)) Then
            Else
                dtotal = 0
            End If
        End If
        Return dtotal
    End Function
    Function fetchOtherPayments() As Double
        Dim da As SqlDataAdapter
        Dim dtotal As Double
        Dim res As Double = 0
        Dim dt As New DataTable
        ' Same shape as fetchOtherReceipt but over purchaseaccounts. The summary view adds its
        ' result to the outgoing amount.
        da = New SqlDataAdapter("SELECT  SUM(actualamt) - SUM(paidamt) AS Expr1 FROM   purchaseaccounts WHERE (status = 0) AND (PayDate BETWEEN @sdate AND @edate)", con.dupcon)
        da.SelectCommand.Parameters.Add("@sdate", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        da.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt.Rows(0).Item(0)) Then
            Else
                dtotal = 0
            End If
        End If
        Return dtotal
    End Function
    ''' <summary>
    ''' Combines the four main totals as (payments - receipts) + (purchases - sales). For payments
    ''' 800, receipts 500, purchases 1000 and sales 1500, the result is 300 - 500 = -200.
    ''' </summary>
    Function netprofit() As Double
        Dim paide As Double = fetchpayment()
        Dim recedetails As Double = fetchreceipt()
        Dim purdetails As Double = fetchPurchase()
        Dim saleval As Double = fetchsales()
        Dim net, balance As Double
        net = (purdetails - saleval)
        balance = (paide - recedetails) + (net)
        Return balance
    End Function
    ''' <summary>
    ''' Prints the form in landscape with 25-unit margins on every side. Margins values are in
    ''' hundredths of an inch.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintForm1.PrinterSettings.DefaultPageSettings.Landscape = True
        PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Bottom = 25
        PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Left = 25
        PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Top = 25
        PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Right = 25
        PrintForm1.Print()
    End Sub

    Private Sub dgv_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellDoubleClick
        If dgv.Columns(e.ColumnIndex).Name = "colParticulers" Then
            If dgv.CurrentRow.Cells("colParticulers").Value = "" Then
            ElseIf dgv.CurrentRow.Cells("colParticulers").Value = "Purchase" Then
            End If
        ElseIf dgv.Columns(e.ColumnIndex).Name = "colParticulers1" Then
            If dgv.CurrentRow.Cells("colParticulers1").Value = "" Then
            ElseIf dgv.CurrentRow.Cells("colParticulers1").Value = "Sales" Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opening machine stock per company (stocktype op). The details view shows it as indented
    ''' green debit rows under Opening Stock.
    ''' </summary>
    Function fetchopdetailed() As DataTable
        'For item wise
        Dim da As SqlDataAdapter
        Dim dr As SqlDataReader
        Dim drmop As SqlDataReader
        Dim dt As New DataTable
        da = New SqlDataAdapter("Select company,sum(p_price) from machine_stock where stocktype='op' and status=0 group by company", con.dupcon) 'opmachine
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Opening machine stock value for one company. Returns 0 when the sum is NULL or no row comes
    ''' back.
    ''' </summary>
    Function fetchclosingopdetailed(ByVal item As String) As Double
        'For item wise
        Dim da As SqlDataAdapter
        Dim dr As SqlDataReader
        Dim drmop As SqlDataReader
        Dim dt As New DataTable
        da = New SqlDataAdapter("Select sum(p_price) from machine_stock where stocktype='op' and status=0 and company=@item ", con.dupcon) 'opmachine
        da.SelectCommand.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = item
        Dim amt As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt.Rows(0).Item(0)) Then
                amt = dt.Rows(0).Item(0)
            End If
        End If
        con.dupcon.Close()
        Return amt
    End Function
    ''' <summary>
    ''' Active machine stock per company, whatever its stock type. Its company names drive the
    ''' closing stock breakdown rows.
    ''' </summary>
    Function fetchStockdetailed() As DataTable
        'For item wise
        Dim da As SqlDataAdapter
        Dim dr As SqlDataReader
        Dim drmop As SqlDataReader
        Dim dt As New DataTable
        da = New SqlDataAdapter("Select company,sum(p_price) from machine_stock where status=0 group by company", con.dupcon) 'opmachine
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Stock value of purchase lines in the range whose item equals the argument, joined to
    ''' stockreport on batch, company, subcategory and item.
    ''' </summary>
    Function fetchpurchasedetailed(ByVal item As String) As Double
        Dim da As SqlDataAdapter
        Dim dr As SqlDataReader
        Dim drmop As SqlDataReader
        Dim dt As New DataTable
        da = New SqlDataAdapter("Select sum(a.quantity*b.p_price) from purchasedetails a,stockreport b where a.bcode =b.batchcode and a.status=0 and a.company=b.company and a.subcategory=b.subcategory and a.item=b.item and b.status=0  and a.item=@item and  a.dop between @from and @to", con.dupcon)
        da.SelectCommand.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = item
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 10).Value = dtpFromdate.Value
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 10).Value = dtpTodate.Value
        Dim amt As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt.Rows(0).Item(0)) Then
                amt = dt.Rows(0).Item(0)
            End If
        End If
        con.dupcon.Close()
        Return amt
    End Function
    ''' <summary>
    ''' Opening-stock outflow for one item: sales lines marked ventor 'OP' plus transfers of batches
    ''' ending in OP. Both are valued at the stockreport price and are not limited by date.
    ''' </summary>
    Function fetchopsaleddetailed(ByVal item As String) As Double
        Dim cmd As New SqlCommand("Select sum(a.qty*b.p_price) from salesdetails a,stockreport b where a.bcode =b.batchcode and a.status=0 and a.company=b.company and a.subcategory=b.subcategory and a.item=b.item and b.status=0 and a.ventor='OP' and a.item=@item", con.dupcon) 'Opening stock Sale
        Dim res As Double = 0
        cmd.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = item
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        Dim cmd1 As New SqlCommand("Select sum(a.qty*b.p_price) from STOCKTRANSFERDETAILS a,stockreport b where a.bcode =b.batchcode and a.status=0 and a.company=b.company and a.subcategory=b.subcategory and a.item=b.item and b.status=0 and a.bcode like '%OP' and a.item=@item", con.dupcon) 'Opening stock Sale
        Dim strF As Double = 0
        cmd1.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = item
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader = cmd1.ExecuteReader
        While (dr.Read)
            If Not IsDBNull(dr(0)) Then
                res = dr(0)
            End If
        End While
        While (dr1.Read)
            If Not IsDBNull(dr1(0)) Then
                strF = dr1(0)
            End If
        End While
        dr.Close()
        dr1.Close()

        Return res + strF
    End Function
    ''' <summary>
    ''' Sales plus transfers of the item within the range, valued at the stockreport price, with the
    ''' two sums added.
    ''' </summary>
    Function fetchsaleddetailed(ByVal item As String) As Double
        Dim cmd As New SqlCommand("Select sum(a.qty*b.p_price) from salesdetails a,stockreport b where a.bcode =b.batchcode and a.status=0 and a.company=b.company and a.subcategory=b.subcategory and a.item=b.item and b.status=0  and a.item=@item and a.sop between @from and @to", con.dupcon) 'sale count
        Dim res As Double = 0
        cmd.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = item
        cmd.Parameters.Add("@from", SqlDbType.DateTime, 10).Value = dtpFromdate.Value
        cmd.Parameters.Add("@to", SqlDbType.DateTime, 10).Value = dtpTodate.Value
        Dim dr As SqlDataReader = cmd.ExecuteReader

        Dim cmd1 As New SqlCommand("Select sum(a.qty*b.p_price) from STOCKTRANSFERDETAILS a,stockreport b where a.bcode =b.batchcode and a.status=0 and a.company=b.company and a.subcategory=b.subcategory and a.item=b.item and b.status=0  and a.item=@item and a.tdate between @from and @to", con.dupcon) 'sale count
        Dim strF As Double = 0
        cmd1.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = item
        cmd1.Parameters.Add("@from", SqlDbType.DateTime, 10).Value = dtpFromdate.Value
        cmd1.Parameters.Add("@to", SqlDbType.DateTime, 10).Value = dtpTodate.Value
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader = cmd1.ExecuteReader
        While (dr.Read)
            If Not IsDBNull(dr(0)) Then
                res = dr(0)
            End If
        End While
        dr.Close()
        While (dr1.Read)
            If Not IsDBNull(dr1(0)) Then
                strF = dr1(0)
            End If
        End While
        dr1.Close()
        Return res + strF
    End Function

    ''' <summary>
    ''' Detailed statement with the same totals as the summary, plus indented green breakdown rows.
    ''' index tracks the debit side and r or i the credit side, so each side fills rows from the
    ''' top. A new row is appended only when the credit side runs past the last debit row.
    ''' </summary>
    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        dgv.Rows.Clear()
        Dim closingStock As Double = fetchop() 'Opening stock details
        Dim purfrei As Double = fetchPurchaseFreight() 'PurchaseFrieghtDetails
        Dim drtot As Double = fetchClosingStock() 'closing stock
        Dim purcs As Double = fetchPurchase() 'purchase and purchaseretun
        Dim salse As Double = fetchsales() 'sales and sales retun

        Dim index As Integer
        Dim r, p As Integer
        Dim dtfetchop, dtstockdetail As New DataTable
        Dim glpro, glpro1 As Double
        dtfetchop = fetchopdetailed()
        dtstockdetail = fetchStockdetailed()
        index = dgv.NewRowIndex
        dgv.Rows.Add()
        dgv.Rows(index).Cells("colParticulers").Value() = "OPENING STOCK"
        dgv.Rows(index).Cells("colDebit").Value() = closingStock
        ' r starts at 0, so Closing Stock shares the first row with Opening Stock.
        dgv.Rows(r).Cells("colParticulers1").Value() = "CLOSING STOCK"
        dgv.Rows(r).Cells("colCredit").Value() = drtot
        ' One indented debit row per company's opening machine stock, with its amount in the
        ' colDAmt sub-column.
        For i As Integer = 0 To dtfetchop.Rows.Count - 1
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells("colParticulers").Value() = "    " & dtfetchop.Rows(i).Item(0)
            dgv.Rows(index).Cells("colDAmt").Value() = dtfetchop.Rows(i).Item(1)
            dgv.Rows(index).Cells("colParticulers").Style.ForeColor = Color.Green
        Next
        ' When freight exists, the Direct Expense row is followed by its single breakdown line.
        If purfrei <> 0 Then
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells("colParticulers").Value() = "Direct Expense"
            dgv.Rows(index).Cells("colDebit").Value() = purfrei
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells("colParticulers").Value() = "    Freight on Purchase"
            dgv.Rows(index).Cells("colDAmt").Value() = purfrei
        End If

        ' One credit row per company. r walks down beside the debit rows already written, and a
        ' row is added when r passes the last one.
        For i As Integer = 0 To dtstockdetail.Rows.Count - 1
            r = r + 1
            If r > index Then
                dgv.Rows.Add()

            End If
            dgv.Rows(r).Cells("colParticulers1").Value() = "    " & dtstockdetail.Rows(i).Item(0)
            ' Company amount = opening stock + purchases + opening-stock sales - range sales. For
            ' opening 400, purchases 250, opening-stock sales 50 and range sales 100, that gives
            ' 400 + 250 + 50 - 100 = 600.
            dgv.Rows(r).Cells("colCamt").Value() = fetchclosingopdetailed(dtstockdetail.Rows(i).Item(0)) + fetchpurchasedetailed(dtstockdetail.Rows(i).Item(0)) + fetchopsaleddetailed(dtstockdetail.Rows(i).Item(0)) - fetchsaleddetailed(dtstockdetail.Rows(i).Item(0))
            dgv.Rows(r).Cells("colParticulers1").Style.ForeColor = Color.Green

        Next
        index = dgv.NewRowIndex
        dgv.Rows.Add()

        dgv.Rows(index).Cells("colParticulers").Value() = "Purchase"
        dgv.Rows(index).Cells("colDebit").Value() = purcs
        ' Sales goes on the next credit row. That row may sit beside the Purchase row or below it
        ' when the company list is longer.
        r = r + 1
        If r > index Then
            dgv.Rows.Add()
        End If
        dgv.Rows(r).Cells("colParticulers1").Value() = "Sales"
        dgv.Rows(r).Cells("colCredit").Value() = salse

        ' Same gross result formula as the summary view, so the sign decides loss or profit in the
        ' same way.
        glpro = purcs + (closingStock) + purfrei - (salse + drtot)
        If glpro > 0 Then
            ' Subtracting 1 before Add makes index the last row before the appended one. Gross
            ' Loss is therefore written on the credit side of that earlier row rather than the new
            ' one.
            index = dgv.NewRowIndex - 1
            dgv.Rows.Add()
            dgv.Rows(index).Cells("colParticulers1").Value() = "Gross Loss"
            dgv.Rows(index).Cells("colCredit").Value() = glpro
        Else
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells("colParticulers").Value() = "Gross Profit"
            dgv.Rows(index).Cells("colDebit").Value() = -glpro
        End If

        index = dgv.NewRowIndex
        dgv.Rows.Add()
        dgv.Rows(index).Cells("colDebit").Value() = "_______________"
        dgv.Rows(index).Cells("colCredit").Value() = "_______________"
        If glpro < 0 Then
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells("colDebit").Value() = purcs + (closingStock) + -glpro + purfrei
            dgv.Rows(index).Cells("colCredit").Value() = salse + drtot
        Else
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells("colDebit").Value() = (purcs) + (closingStock) + purfrei
            dgv.Rows(index).Cells("colCredit").Value() = (salse) + (drtot) + (glpro)
        End If

        index = dgv.NewRowIndex
        dgv.Rows.Add()
        dgv.Rows(index).Cells("colDebit").Value() = "============"
        dgv.Rows(index).Cells("colCredit").Value() = "============="
        dgv.Rows.Add()
        'NET PROFIT&LOSS CALCULATION
        '        NET LOSS=total incoming amount-total outgoing amount+stock value
        Dim a, d, netpro, netloss As Double
        ' In this view the outgoing amount excludes other payments, and the incoming amount is
        ' receipts only. The net figures can therefore differ from the summary view for the same
        ' range.
        a = (fetchpayment()) - (fetchSalesFreight()) + fetchsalesDiscount() 'Total OutGoing amount
        Dim s, nets As Double
        s = (fetchreceipt()) 'Total Incoming Amount
        Dim amtsplitdt, amtsplitdt1 As New DataTable

        If a <> 0 Or s <> 0 Then
            index = dgv.NewRowIndex
            Dim i As Integer = index
            dgv.Rows.Add()
            If a <> 0 Then
                dgv.Rows(index).Cells("colParticulers").Value() = "Other Expenses"
                dgv.Rows(index).Cells("colDebit").Value() = a
                ' Breakdown rows follow: sales freight, sales discount, then each withdraw
                ' purpose.
                amtsplitdt = fetchpaymentdetails()

                index = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(index).Cells("colParticulers").Value() = "Freight on Sales"
                dgv.Rows(index).Cells("colDAmt").Value() = fetchSalesFreight()
                dgv.Rows(index).Cells("colParticulers").Style.ForeColor = Color.Green

                index = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(index).Cells("colParticulers").Value() = "Discount on Sales"
                dgv.Rows(index).Cells("colDAmt").Value() = fetchsalesDiscount()
                dgv.Rows(index).Cells("colParticulers").Style.ForeColor = Color.Green
                For k As Integer = 0 To amtsplitdt.Rows.Count - 1
                    index = dgv.NewRowIndex
                    dgv.Rows.Add()
                    dgv.Rows(index).Cells("colParticulers").Value = amtsplitdt.Rows(k).Item(0)
                    ' Each purpose shows its grouped amount rounded to 2 places plus its bank and
                    ' cleared-cheque amounts from fetchpaymentBankAmt.
                    dgv.Rows(index).Cells("colDAmt").Value() = Math.Round(amtsplitdt.Rows(k).Item(1), 2) + fetchpaymentBankAmt(amtsplitdt.Rows(k).Item(0))
                    dgv.Rows(index).Cells("colParticulers").Style.ForeColor = Color.Green
                Next
            End If
            ' Income rows run down the credit side from the row after i. When i passes the last
            ' debit row, it jumps to the new-row position and a row is added.
            If s > 0 Then
                dgv.Rows.Add()
                i = i + 1
                dgv.Rows(i).Cells("colParticulers1").Value() = "Other Income"
                dgv.Rows(i).Cells("colCredit").Value() = s
                amtsplitdt1 = fetchreceiptdetails()
                For k As Integer = 0 To amtsplitdt1.Rows.Count - 1
                    i = i + 1
                    If i > index Then
                        i = dgv.NewRowIndex
                        dgv.Rows.Add()
                    End If
                    dgv.Rows(i).Cells("colParticulers1").Value = "  " & amtsplitdt1.Rows(k).Item(0)
                    ' Each station shows its paid amount rounded to 2 places plus its cash-state
                    ' and cleared-cheque amounts.
                    dgv.Rows(i).Cells("colCamt").Value() = Math.Round(amtsplitdt1.Rows(k).Item(1), 2) + fetchreceiptdetailsBankamt(amtsplitdt1.Rows(k).Item(0))
                    dgv.Rows(i).Cells("colParticulers1").Style.ForeColor = Color.Green

                Next
                ' Extra row so that the row after i exists for Gross Profit.
                dgv.Rows.Add()
            End If
            ' A gross loss goes on the debit side of the row after the last expense breakdown row.
            ' A gross profit goes on the credit side of the row after the last income row.
            If glpro > 0 Then
                dgv.Rows(index + 1).Cells("colParticulers").Value() = "Gross Loss"
                dgv.Rows(index + 1).Cells("colDebit").Value() = glpro
                glpro1 = glpro
            Else
                dgv.Rows(i + 1).Cells("colParticulers1").Value() = "Gross Profit"
                dgv.Rows(i + 1).Cells("colCredit").Value() = -glpro
                d = -glpro
            End If
            index = dgv.NewRowIndex
            ' Same net formula as the summary view: income minus expenses minus glpro, with zero
            ' shown as a Net Loss of 0.
            nets = s - (a + glpro)
            If nets > 0 Then
                dgv.Rows.Add()
                dgv.Rows(index).Cells("colParticulers").Value() = "Net Profit"
                dgv.Rows(index).Cells("colDebit").Value() = nets
                netpro = (nets)

            Else
                dgv.Rows.Add()
                dgv.Rows(index).Cells("colParticulers1").Value() = "Net Loss"
                netloss = -nets
                dgv.Rows(index).Cells("colCredit").Value() = -nets
            End If
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(index).Cells("colDebit").Value() = "_____________"
            dgv.Rows(index).Cells("colCredit").Value() = "_____________"
            index = dgv.NewRowIndex
            dgv.Rows.Add()
            ' Balancing totals, built the same way as in the summary view from a, s and the
            ' carried-down gross and net amounts.
            dgv.Rows(index).Cells("colDebit").Value() = (a) + (glpro1) + (netpro)
            dgv.Rows(index).Cells("colCredit").Value() = (s) + (d) + (netloss)
            index = dgv.NewRowIndex
            dgv.Rows(index).Cells("colDebit").Value() = "============"
            dgv.Rows(index).Cells("colCredit").Value() = "============="

        End If
    End Sub

    ''' <summary>
    ''' Sales discounts for the range, machine sales plus spares sales. Both views add this to the
    ''' outgoing amount.
    ''' </summary>
    Function fetchsalesDiscount() As Double
        Dim cmd1 As New SqlCommand("Select sum(discount) from machine_sale_master where saledate between @from and @to and status=0", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr11 As SqlDataReader = cmd1.ExecuteReader
        con.dupcon.Close()
        Dim machinediscount As Double = 0
        While (dr11.Read)
            If Not IsDBNull(dr11(0)) Then
                machinediscount = dr11(0)
            End If
        End While
        dr11.Close()
        Dim cmd3 As New SqlCommand("Select sum(discount) from spares_sales_master where pdate between @from and @to and status=0", con.dupcon)
        cmd3.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd3.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr13 As SqlDataReader = cmd3.ExecuteReader
        con.dupcon.Close()
        Dim salediscount As Double = 0
        While (dr13.Read)
            If Not IsDBNull(dr13(0)) Then
                salediscount = dr13(0)
            End If
        End While
        dr13.Close()

        fetchsalesDiscount = machinediscount + salediscount
    End Function
    ''' <summary>
    ''' Machine sales freight (column fright) for the range. It is subtracted from outgoing payments
    ''' and listed as Freight on Sales in the details view.
    ''' </summary>
    Function fetchSalesFreight() As Double
        Dim cmd1 As New SqlCommand("Select sum(fright) from machine_sale_master where  status=0 and saledate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr11 As SqlDataReader = cmd1.ExecuteReader
        con.dupcon.Close()
        Dim machinefreight As Double = 0
        While (dr11.Read)
            If Not IsDBNull(dr11(0)) Then
                machinefreight = dr11(0)
            End If
        End While
        dr11.Close()
        fetchSalesFreight = machinefreight
    End Function
    ''' <summary>
    ''' Machine purchase freight for the range. It is shown as Direct Expense in the trading section
    ''' and counted on its debit side.
    ''' </summary>
    Function fetchPurchaseFreight() As Double
        Dim purcha As Double = 0
        Dim cmd2 As New SqlCommand("Select sum(fright) from MECHINE_PURCHASE_MASTER where  status=0 and pdate between @from and @to", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader = cmd2.ExecuteReader
        con.dupcon.Close()

        While (dr1.Read)
            If Not IsDBNull(dr1(0)) Then
                purcha = dr1(0)
            End If
        End While
        dr1.Close()
        fetchPurchaseFreight = purcha
    End Function
    ''' <summary>
    ''' Machine plus spares purchase discounts. The summary view counts them as income.
    ''' </summary>
    Function fetchPurchaseDisc() As Double
        Dim cmd As New SqlCommand("Select sum(discount) from MECHINE_PURCHASE_MASTER where status=0 and pdate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader
        con.dupcon.Close()
        Dim macpurdisc As Double = 0
        While (dr.Read)
            If Not IsDBNull(dr(0)) Then
                macpurdisc = dr(0)
            End If
        End While
        dr.Close()
        Dim cmd1 As New SqlCommand("Select sum(discount) from spares_purchase_master where status=0 and pdate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader = cmd1.ExecuteReader
        con.dupcon.Close()
        Dim spardisc As Double = 0
        While (dr1.Read)
            If Not IsDBNull(dr1(0)) Then
                spardisc = dr1(0)
            End If
        End While
        dr1.Close()
        fetchPurchaseDisc = macpurdisc + spardisc
    End Function

    ''' <summary>
    ''' For one withdraw purpose, amount plus cheque amount of bank-state withdrawals, plus amount
    ''' plus cheque amount of cleared cheques, with Self excluded. The details view adds this to the
    ''' purpose's grouped amount.
    ''' </summary>
    Function fetchpaymentBankAmt(ByVal purpose As String) As Double
        Dim spchk As Double = 0
        Dim spchk1 As Double = 0
        Dim sp As New SqlDataAdapter("Select sum(amount+chamt)  from withdraw where   status=0 and wdate between @from and @to and purpose=@purpose and bankstate=1 and paymode<>'Self'", con.dupcon)
        sp.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 250).Value = purpose
        sp.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        sp.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim sprr As SqlDataReader = sp.SelectCommand.ExecuteReader
        Dim sp1 As New SqlDataAdapter("Select sum(amount+chamt)  from withdraw where   status=0 and wdate between @from and @to and purpose=@purpose and checkstate=1 and chequestatus=1 and paymode<>'Self'", con.dupcon)
        sp1.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 250).Value = purpose
        sp1.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        sp1.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim sprr1 As SqlDataReader = sp1.SelectCommand.ExecuteReader
        con.dupcon.Close()
        While (sprr.Read)
            If Not IsDBNull(sprr(0)) Then
                spchk = sprr(0)
            End If
        End While
        While (sprr1.Read)
            If Not IsDBNull(sprr1(0)) Then
                spchk1 = sprr1(0)
            End If
        End While
        Return spchk + spchk1
    End Function

    ''' <summary>
    ''' Sum of Paidamt plus camt over dcqueuemaster rows with checkstate 0 and a sales date in the
    ''' range. Returns 0 when none match.
    ''' </summary>
    Function fetchDcAmountCollected() As Double
        Dim cmd As New SqlCommand("SELECT    sum(Paidamt+camt)  FROM    dcqueuemaster   WHERE  (SalesDate BETWEEN @from AND @to) and checkstate=0", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr11 As SqlDataReader = cmd.ExecuteReader
        con.dupcon.Close()
        Dim machinecollection As Double = 0
        While (dr11.Read)
            If Not IsDBNull(dr11(0)) Then
                machinecollection = dr11(0)
            End If
        End While
        dr11.Close()
        Return machinecollection
    End Function

    ''' <summary>
    ''' This query returns Paidamt per row for status 1 records rather than a sum. The loop
    ''' therefore keeps the value of the last row read, and returns 0 when no row matches.
    ''' </summary>
    Function fetchDcAmountReturn() As Double
        Dim cmd As New SqlCommand("SELECT    Paidamt  FROM    dcqueuemaster   WHERE  (SalesDate BETWEEN @from AND @to) and status=1", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr11 As SqlDataReader = cmd.ExecuteReader
        con.dupcon.Close()
        Dim machinecollection As Double = 0
        While (dr11.Read)
            If Not IsDBNull(dr11(0)) Then
                machinecollection = dr11(0)
            End If
        End While
        dr11.Close()
        Return machinecollection
    End Function
End Class
