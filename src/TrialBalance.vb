Imports System.Data.SqlClient
''' <summary>
''' Trial balance screen. Every figure comes from its own query over the From–To range, and each
''' query shares con.dupcon.
''' </summary>
Public Class TrialBalance
    ''' <summary>
    ''' Financial-year lookup, read only by TrialBalance_Load. None of the query methods below read
    ''' it, so the From–To range they use comes only from the two date pickers.
    ''' </summary>
    Dim fc As New Finantialclass
    ''' <summary>
    ''' Every query method opens con.dupcon only when it is closed.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Read only at the start of bntSearch_Click. There, selecttype is called with the value from
    ''' com.fetch_company and its result is stored in dticom.
    ''' </summary>
    Dim oper As New operations
    ''' <summary>
    ''' Used only through fetch_company, whose result is handed straight to oper.selecttype.
    ''' </summary>
    Dim com As New companyregisteration
    ''' <summary>
    ''' Rebuilds the whole grid on each run. sum1 totals the Credit column and sum2 totals the Debit
    ''' column. A signed figure goes to one side when positive, and its magnitude goes to the other
    ''' side when zero or negative.
    ''' </summary>
    Private Sub bntSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntSearch.Click
        ' Clearing first puts the grid back to zero rows. The tp taken from Rows.Count below then
        ' starts at 0, and a second press (or the Load call followed by a press) rebuilds the
        ' report instead of appending to it.
        dgv.Rows.Clear()
        ' The opening balance is read once into op, so the sign test and the shown amount below
        ' agree. Every later row instead calls its fetch method again for the test, the cell and
        ' the total.
        Dim op As Double = fetchopeningbalance()
        Dim tp As Integer
        Dim dticom As New DataTable
        Dim sum1 As Double
        Dim sum2 As Double
        dticom = oper.selecttype(com.fetch_company)
        ' This first Add creates the Opening Balance row. With the grid empty after Clear, it is
        ' row 0.
        dgv.Rows.Add()
        ' tp is the index of the row just added. The next four rows are reached as tp + 1 to tp +
        ' 4, so these Adds must stay in this order.
        tp = dgv.Rows.Count - 1
        dgv.Rows(tp).Cells("colParticulers").Value = "Opening Balance"
        ' A positive net opening is a credit. Otherwise it is shown as a positive debit. Example:
        ' op = -2,500 gives Debit 2,500.00, and sum2 grows by 2,500.
        If op > 0 Then
            dgv.Rows(tp).Cells("colCredit").Value = op
            sum1 += op
        Else
            dgv.Rows(tp).Cells("colDebit").Value = -op
            ' On this branch op is zero or negative, so subtracting it adds its magnitude. When op
            ' is exactly 0, the row shows Debit 0 and sum2 stays at 0.
            sum2 = sum2 - op
        End If
        dgv.Rows.Add()
        ' Bank is written to Debit with no sign test, so a negative initial bank figure would show
        ' as a negative debit and lower sum2.
        dgv.Rows(tp + 1).Cells("colParticulers").Value = "Bank"
        dgv.Rows(tp + 1).Cells("colDebit").Value = fetchIniBankBal()
        ' fetchIniBankBal runs its query again here, separately from the call that filled the
        ' cell.
        sum2 = sum2 + fetchIniBankBal()
        dgv.Rows.Add()
        dgv.Rows(tp + 2).Cells("colParticulers").Value = "Cash"
        ' Cash follows the same debit-only rule as Bank. fetchIniCash is likewise called once for
        ' the cell and once more for sum2.
        dgv.Rows(tp + 2).Cells("colDebit").Value = fetchIniCash()
        sum2 = sum2 + fetchIniCash()
        dgv.Rows.Add()
        dgv.Rows(tp + 3).Cells("colParticulers").Value = "Current Asset[Bank]"

        ' Each call to getbankbalance runs its query again, so the tested, shown and summed values
        ' come from separate reads.
        If getbankbalance() > 0 Then
            dgv.Rows(tp + 3).Cells("colDebit").Value = getbankbalance()
            sum2 = sum2 + getbankbalance()
        Else
            ' Negating moves the magnitude to Credit, and subtracting the negative figure raises
            ' sum1 by the same amount. Example: a net of -1,200 gives Credit 1,200.00 and raises
            ' sum1 by 1,200. A net of exactly 0 falls here and writes Credit 0.
            dgv.Rows(tp + 3).Cells("colCredit").Value = -getbankbalance()
            sum1 = sum1 - getbankbalance()

        End If
        dgv.Rows.Add()
        dgv.Rows(tp + 4).Cells("colParticulers").Value = "Current Asset[Cash]"
        ' Same split as the bank row, using getcashinhand's net cash movement for the range.
        ' Example: 3,400 gives Debit 3,400.00, while -600 gives Credit 600.00 and raises sum1 by
        ' 600.
        If getcashinhand() > 0 Then
            dgv.Rows(tp + 4).Cells("colDebit").Value = getcashinhand()
            sum2 = sum2 + getcashinhand()
        Else
            dgv.Rows(tp + 4).Cells("colCredit").Value = -getcashinhand()
            sum1 = sum1 - getcashinhand()
        End If
        dgv.Rows.Add()
        ' tp is taken again from the row count, so later rows do not depend on the offsets used
        ' above.
        tp = dgv.Rows.Count - 1
        dgv.Rows(tp).Cells("colParticulers").Value = "Sundry Creditor or Payable"
        ' A positive creditor total is a credit, a negative one is a debit with the sign flipped.
        ' Example: 1,000 + (-1,500) = -500 gives Debit 500.00.
        If fetchSunCreditors() + fetchPurchaseCheck() > 0 Then
            ' The sum is recomputed for the cell and again for sum1. On either branch,
            ' fetchSunCreditors therefore runs its three queries three times, and
            ' fetchPurchaseCheck runs its one query three times.
            dgv.Rows(tp).Cells("colCredit").Value = fetchSunCreditors() + fetchPurchaseCheck()
            sum1 = sum1 + fetchSunCreditors() + fetchPurchaseCheck()
        Else
            dgv.Rows(tp).Cells("colDebit").Value = -(fetchSunCreditors() + fetchPurchaseCheck())
            sum2 = sum2 - (fetchSunCreditors() + fetchPurchaseCheck())
        End If
        dgv.Rows.Add()
        tp = dgv.Rows.Count - 1
        dgv.Rows(tp).Cells("colParticulers").Value = "Sundry Debtor Or Bill Receivable"
        ' Mirror of the creditor row: a positive debtor total is a debit, a negative one becomes a
        ' credit.
        If fetchSunDebtors() + fetchsalesCheck() > 0 Then
            ' Same three-fold evaluation as the creditor row: fetchSunDebtors' three queries and
            ' fetchsalesCheck's one query each run three times on either branch.
            dgv.Rows(tp).Cells("colDebit").Value = fetchSunDebtors() + fetchsalesCheck()
            sum2 = sum2 + fetchSunDebtors() + fetchsalesCheck()
        Else
            ' Example: debtors -700 and uncleared cheques 200 give -500. That is written as Credit
            ' 500.00 and adds 500 to sum1.
            dgv.Rows(tp).Cells("colCredit").Value = -(fetchSunDebtors() + fetchsalesCheck())
            sum1 = sum1 - (fetchSunDebtors() + fetchsalesCheck())
        End If
        dgv.Rows.Add()
        tp = dgv.Rows.Count - 1
        dgv.Rows(tp).Cells("colParticulers").Value = "Purchase"
        ' Purchase is always a debit. With no matching purchase rows the method returns 0, and the
        ' row still appears with 0.
        dgv.Rows(tp).Cells("colDebit").Value = fetchPurchase()
        sum2 = sum2 + fetchPurchase()
        dgv.Rows.Add()
        tp = dgv.Rows.Count - 1
        dgv.Rows(tp).Cells("colParticulers").Value = "Sales"
        ' Sales is always a credit, with no sign test. A total of 0 still produces the row.
        dgv.Rows(tp).Cells("colCredit").Value = fetchsales()
        sum1 = sum1 + fetchsales()


        dgv.Rows.Add()
        tp = dgv.Rows.Count - 1

        dgv.Rows(tp).Cells("colParticulers").Value = "Other Expenses"

        ' The expense total goes into Credit and sum1 with no sign test. A negative result from
        ' fetchIndirectExpense therefore shows as a negative credit and lowers sum1.
        dgv.Rows(tp).Cells("colCredit").Value = fetchIndirectExpense()
        sum1 = sum1 + fetchIndirectExpense()


        dgv.Rows.Add()
        ' tp still points at Other Expenses, so tp + 1 is the row just added.
        dgv.Rows(tp + 1).Cells("colParticulers").Value = "Other Income"
        ' Other Income is written to Debit and added to sum2 with no sign test, the opposite
        ' column to Other Expenses above.
        dgv.Rows(tp + 1).Cells("colDebit").Value = fetchIndirectIncome()
        sum2 = sum2 + fetchIndirectIncome()

        Dim dtre As New DataTable
        Dim dtpy As New DataTable
        Dim dtpys As New DataTable
        Dim k As Integer
        Dim l As Integer
        ' All three tables are fetched before any of their rows are written. Inside the loops, a
        ' bank-amount query then runs twice per row: once for the cell and once for the total.
        dtre = fetchreceipt()
        dtpy = fetchpayment()
        dtpys = fetchpaymentself()
        ' One credit row for each station name returned by fetchreceipt. Column 1 is the summed
        ' paidamt, and the bank part for the same name is added on top.
        For i = 0 To dtre.Rows.Count - 1
            dgv.Rows.Add()
            ' The station name becomes the row label. dgv_CellDoubleClick later hands this label
            ' to ReceiptEntryReport as its purpose text.
            dgv.Rows(dgv.Rows.Count - 1).Cells("colParticulers").Value = dtre.Rows(i)(0)
            ' Example: a station with summed paidamt 4,000 and a bank part of 1,500 gets Credit
            ' 5,500.00, and sum1 rises by 5,500.
            dgv.Rows(dgv.Rows.Count - 1).Cells("colCredit").Value = dtre.Rows(i)(1) + fetchreceiptBankamt(dtre.Rows(i)(0))
            sum1 = sum1 + dtre.Rows(i)(1) + fetchreceiptBankamt(dtre.Rows(i)(0))
        Next
        ' One debit row for each withdraw purpose. fetchpayment has no paymode filter, so 'Self'
        ' withdrawals are counted here and again as credits in the next loop.
        For j = 0 To dtpy.Rows.Count - 1
            l = dgv.NewRowIndex
            dgv.Rows.Add()
            ' The purpose text becomes the label. A double click passes it to paymentreport when
            ' the row's debit is not 0.
            dgv.Rows(dgv.Rows.Count - 1).Cells("colParticulers").Value = dtpy.Rows(j)(0)
            ' Example: a purpose with cash total 2,000 and bank part 750 gives Debit 2,750.00 and
            ' raises sum2 by 2,750.
            dgv.Rows(dgv.Rows.Count - 1).Cells("colDebit").Value = dtpy.Rows(j)(1) + fetchpaymentBankAmt(dtpy.Rows(j)(0))
            sum2 = sum2 + dtpy.Rows(j)(1) + fetchpaymentBankAmt(dtpy.Rows(j)(0))

        Next
        ' Only paymode 'Self' withdrawals, shown as credits with the purpose appended to the
        ' label.
        For m = 0 To dtpys.Rows.Count - 1
            k = dgv.NewRowIndex
            dgv.Rows.Add()
            ' The prefix is part of the label, so a double click on this credit row passes the
            ' whole prefixed text, not the bare purpose, to ReceiptEntryReport.
            dgv.Rows(dgv.Rows.Count - 1).Cells("colParticulers").Value = "payment received from bank by self for-" & dtpys.Rows(m)(0)

            ' The bank part is looked up with the bare purpose from column 0, not with the
            ' prefixed label.
            dgv.Rows(dgv.Rows.Count - 1).Cells("colCredit").Value = dtpys.Rows(m)(1) + fetchpaymentselfBankAmt(dtpys.Rows(m)(0))
            sum1 = sum1 + dtpys.Rows(m)(1) + fetchpaymentselfBankAmt(dtpys.Rows(m)(0))
        Next
        ' Footer: an underline row, then the totals row (debit sum2, credit sum1), then a
        ' double-underline row.
        dgv.Rows.Add(3)
        dgv.Rows(dgv.Rows.Count - 3).Cells("colDebit").Value = "___________"
        dgv.Rows(dgv.Rows.Count - 3).Cells("colCredit").Value = "___________"
        ' The variables are swapped relative to the column names: sum2 is the debit total and sum1
        ' the credit total. Each side is shown as summed, and the two are not forced to agree.
        dgv.Rows(dgv.Rows.Count - 2).Cells("colDebit").Value = sum2
        dgv.Rows(dgv.Rows.Count - 2).Cells("colCredit").Value = sum1
        dgv.Rows(dgv.Rows.Count - 1).Cells("colDebit").Value = "============="
        dgv.Rows(dgv.Rows.Count - 1).Cells("colCredit").Value = "============="
        ' Trailing blank row. trialBalanceprint leaves out the last grid row, so that row is this
        ' blank one.
        dgv.Rows.Add(1)
    End Sub
    ''' <summary>
    ''' Net cash movement for the From–To range. bntSearch_Click shows it as is, while
    ''' btnDetailed_Click takes fetchIniCash off it first.
    ''' </summary>
    Function getcashinhand() As Double
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Dim Outstanding As Double
        ' Net cash in minus out for the range, leaving out rows whose payid is 'cashinhand'. With
        ' no matching rows SUM gives NULL, and the function returns 0.
        da = New SqlDataAdapter("select sum(cashinc)-sum(cashexp) from cashtransactionhistory where status=0 and cashdate between @from and @to and payid<>'cashinhand'", con.dupcon())
        ' The size argument has no effect on DateTime parameters.
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        ' The To bound is the picker's own text with no day added. fetchreceipt and the debtor
        ' queries instead add one day to the picker's Value.
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Text
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        ' Fill runs on the connection opened just above. The Close after it returns con.dupcon to
        ' the closed state, which the next query method's state check expects before it opens the
        ' connection again.
        da.Fill(dt)
        con.dupcon.Close()
        ' A SUM with no GROUP BY returns one row, so the DBNull test is what turns no data into 0.
        ' If only one side is NULL, for example every matching cashexp is NULL, the difference is
        ' NULL too, and 0 is returned even though cash came in.
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt.Rows(0)(0)) Then
                Outstanding = dt.Rows(0)(0)
            End If
        End If
        Return Outstanding
    End Function
    ''' <summary>
    ''' Net bank movement for the range, with invest counted in and withdraw counted out. Example:
    ''' invest 50,000 and withdraw 12,000 give 38,000, which bntSearch_Click shows as Debit
    ''' 38,000.00.
    ''' </summary>
    Function getbankbalance() As Double
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Dim Outstanding As Double
        ' Net invest minus withdraw for the range, leaving out 'Initial current Balance' rows. It
        ' returns 0 when nothing matches.
        da = New SqlDataAdapter("SELECT SUM(invest) - SUM(withdraw) as a  FROM  TRANSCATIONHISTORY  WHERE(status = 0) AND (transdate BETWEEN @from and @to) and particular<>'Initial current Balance'", con.dupcon())
        ' As in getcashinhand, both bounds are the pickers' text with no day added.
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Text
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        ' The difference is NULL when either SUM is NULL. A range with invests but no non-NULL
        ' withdraw values therefore returns 0 here.
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt.Rows(0)(0)) Then
                Outstanding = dt.Rows(0)(0)
            End If
        End If
        Return Outstanding
    End Function
    ''' <summary>
    ''' Creditor balance over purchaseaccounts rows with typ=0. It is built from three single-value
    ''' queries whose results op, ty and tt are combined only at the return.
    ''' </summary>
    Function fetchSunCreditors() As Double
        ' Each part starts at 0 and keeps it when its SUM is NULL. A missing part therefore drops
        ' out of op + ty - tt instead of blanking the whole result.
        Dim op, ty, tt As Double
        ' Opening entries (sstatus=1) are not limited to the date range.
        Dim cmd As New SqlCommand("Select sum(actualamt) from purchaseaccounts where  status=0 and sstatus=1 and typ=0 ", con.dupcon)
        Dim cmd1 As SqlCommand
        Dim cmd2 As SqlCommand
        Dim dtr As SqlDataReader
        Dim dtr1 As SqlDataReader
        Dim dtr2 As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        con.dupcon.Close()
        ' A SUM without GROUP BY yields a single row, so this loop body runs at most once.
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If
        End While
        dtr.Close()
        ' Period purchases: sstatus=0 rows dated in the range. This query has no status condition,
        ' while the opening query above requires status=0.
        cmd1 = New SqlCommand("Select (sum(actualamt)) from purchaseaccounts where typ=0 and   sstatus=0 and paydate between @from and @to  ", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        ' @from takes the From picker's text while @to takes the To picker's Value, so the upper
        ' bound keeps whatever time of day that Value holds.
        cmd1.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Value
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dtr1.Read
            If Not IsDBNull(dtr1(0)) = True Then
                ty = dtr1(0)
            End If
        End While
        dtr1.Close()
        ' Paid side: paidamt plus camt for typ=0 rows in the range, with no status or sstatus
        ' condition. If either column sums to NULL, the sum of sums is NULL and tt stays 0.
        cmd2 = New SqlCommand("Select (sum(paidamt)+sum(camt)) from purchaseaccounts where paydate between @from and @to and typ=0 ", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        cmd2.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Value
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr2 = cmd2.ExecuteReader
        con.dupcon.Close()
        While dtr2.Read
            If Not IsDBNull(dtr2(0)) = True Then
                tt = dtr2(0)
            End If
        End While
        dtr2.Close()
        ' Creditors = all-time opening amounts + period purchases - period paid and camt. Example:
        ' 10,000 + 4,000 - 3,000 = 11,000.
        Return op + ty - tt
    End Function
    ''' <summary>
    ''' Indirect expense total over purchaseaccounts typ=1 rows, adjusted by Pmt_Creditor amounts
    ''' from purchaseaccounts and salesaccounts. Four single-value queries fill op, ty, tt and tp.
    ''' </summary>
    Function fetchIndirectExpense() As Double
        Dim op, ty, tt, tp As Double
        ' Opening typ=1 amounts with status=0, not limited to the date range.
        Dim cmd As New SqlCommand("Select sum(actualamt) from purchaseaccounts where  status=0 and sstatus=1 and typ=1 ", con.dupcon)
        Dim cmd1 As SqlCommand
        Dim cmd3 As SqlCommand

        Dim cmd2 As SqlCommand

        Dim dtr As SqlDataReader
        Dim dtr1 As SqlDataReader
        Dim dtr2 As SqlDataReader
        Dim dtr3 As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        con.dupcon.Close()
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If
        End While
        dtr.Close()
        ' Leaves out purchase numbers starting with 'P'. fetchPurchase counts those under Purchase
        ' whatever their typ.
        cmd1 = New SqlCommand("Select (sum(actualamt)) from purchaseaccounts where   sstatus=0 and paydate between @from and @to and typ=1 and substring(purchase_no,1,1)<>'P' ", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        ' Same mixed bounds as in fetchSunCreditors: text for From, the picker's Value for To.
        cmd1.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Value
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dtr1.Read
            If Not IsDBNull(dtr1(0)) = True Then
                ty = dtr1(0)
            End If
        End While
        dtr1.Close()
        ' The join is on name alone. If several sundry_details rows of type 'Pmt_Creditor' share a
        ' name, each one repeats the purchase amount in the sum.
        cmd2 = New SqlCommand("Select (sum(paidamt)+sum(camt)) from purchaseaccounts inner join sundry_details d on d.name=distributer where   paydate between @from and @to and typ=1 and d.type='Pmt_Creditor' ", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        cmd2.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Value
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr2 = cmd2.ExecuteReader
        con.dupcon.Close()
        While dtr2.Read
            If Not IsDBNull(dtr2(0)) = True Then
                tt = dtr2(0)
            End If
        End While
        dtr2.Close()
        ' sum(paidamt+camt) adds per row, so a row with either column NULL adds nothing. The
        ' purchaseaccounts query above instead adds the two column totals.
        cmd3 = New SqlCommand("Select (sum(paidamt+camt)) from salesaccounts inner join sundry_details d on d.name=distributer where  paydate between @from and @to and typ=1 and d.type='Pmt_Creditor' ", con.dupcon)
        ' Bounds here differ from the three queries above: From is the trimmed picker text, and To
        ' is the picker's Value plus one day.
        cmd3.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        ' BETWEEN includes both ends, and the upper bound is the To value plus one day. Example:
        ' To = 31 Mar 00:00 gives a bound of 1 Apr 00:00, so an entry at 31 Mar 15:00 is counted.
        cmd3.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(+1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr3 = cmd3.ExecuteReader
        con.dupcon.Close()
        While dtr3.Read
            If Not IsDBNull(dtr3(0)) = True Then
                tp = dtr3(0)
            End If
        End While
        dtr3.Close()
        ' Expenses = opening + period entries - Pmt_Creditor payments + Pmt_Creditor amounts found
        ' in salesaccounts. Example: 2,000 + 5,000 - 1,500 + 300 = 5,800.
        Return op + ty - tt + tp
    End Function
    ''' <summary>
    ''' Debtor balance over salesaccounts typ=0 rows, the mirror of fetchSunCreditors. Both of its
    ''' range queries are bounded by the To picker's Value plus one day.
    ''' </summary>
    Function fetchSunDebtors() As Double
        Dim op, ty, tt As Double
        ' Opening debtor amounts (sstatus=1, status=0), taken from all dates.
        Dim cmd As New SqlCommand("Select sum(Actualamt) from salesaccounts where status=0 and sstatus=1 and typ=0 ", con.dupcon)
        Dim cmd1 As SqlCommand
        Dim cmd2 As SqlCommand
        Dim rde As SqlDataReader
        Dim rde1 As SqlDataReader
        Dim rde2 As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        rde = cmd.ExecuteReader
        con.dupcon.Close()
        While rde.Read
            If Not IsDBNull(rde(0)) = True Then
                op = rde(0)
            End If
        End While
        rde.Close()
        ' Period sales entries with sstatus=0; no status condition applies here.
        cmd1 = New SqlCommand("Select sum(Actualamt) from salesaccounts where  sstatus=0 and paydate between @from and @to and typ=0 ", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(+1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        rde1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While rde1.Read
            If Not IsDBNull(rde1(0)) = True Then
                ty = rde1(0)
            End If
        End While
        ' Received side: paidamt plus camt for typ=0 rows in the range, regardless of status or
        ' sstatus. If either column sums to NULL, tt stays at 0.
        cmd2 = New SqlCommand("Select (sum(paidamt)+sum(camt)) from salesaccounts where  paydate between @from and @to and typ=0 ", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(+1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        rde2 = cmd2.ExecuteReader
        con.dupcon.Close()
        While rde2.Read
            If Not IsDBNull(rde2(0)) = True Then
                tt = rde2(0)
            End If
        End While
        rde2.Close()

        ' Debtors = all-time opening amounts + period sales entries - period paid and camt.
        ' Example: 6,000 + 9,000 - 7,000 = 8,000.
        Return op + ty - tt
    End Function
    ''' <summary>
    ''' Indirect income over salesaccounts typ=1 rows. It mirrors fetchIndirectExpense, with
    ''' Rct_Debtor in place of Pmt_Creditor and the two account tables swapped in the last two
    ''' queries.
    ''' </summary>
    Function fetchIndirectIncome() As Double
        Dim op, ty, tt, oy As Double
        ' Opening typ=1 income (sstatus=1, status=0), taken from all dates.
        Dim cmd As New SqlCommand("Select sum(Actualamt) from salesaccounts where status=0 and sstatus=1 and typ=1", con.dupcon)
        Dim cmd1 As SqlCommand
        Dim cmd2 As SqlCommand
        Dim cmd3 As SqlCommand
        Dim rde As SqlDataReader
        Dim rde1 As SqlDataReader
        Dim rde2 As SqlDataReader
        Dim rde3 As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        rde = cmd.ExecuteReader
        con.dupcon.Close()
        While rde.Read
            If Not IsDBNull(rde(0)) = True Then
                op = rde(0)
            End If
        End While
        rde.Close()
        ' Period income entries with sstatus=0, bounded by the To Value plus one day like every
        ' range query in this method.
        cmd1 = New SqlCommand("Select sum(Actualamt) from salesaccounts  where  sstatus=0 and paydate between @from and @to and typ=1  ", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(+1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        rde1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While rde1.Read
            If Not IsDBNull(rde1(0)) = True Then
                ty = rde1(0)
            End If
        End While
        ' As with the Pmt_Creditor join in fetchIndirectExpense, the match is on name alone.
        ' Several Rct_Debtor party rows sharing a name therefore repeat the amount in the sum.
        cmd2 = New SqlCommand("Select (sum(paidamt)+sum(camt)) from salesaccounts inner join sundry_details d on d.name=distributer where  paydate between @from and @to and typ=1 and d.type='Rct_Debtor' ", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(+1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        rde2 = cmd2.ExecuteReader
        con.dupcon.Close()
        While rde2.Read
            If Not IsDBNull(rde2(0)) = True Then
                tt = rde2(0)
            End If
        End While
        rde2.Close()
        ' This query adds the two column totals, so oy is 0 when every matching paidamt, or every
        ' matching camt, is NULL. The salesaccounts query in fetchIndirectExpense adds per row
        ' instead.
        cmd3 = New SqlCommand("Select (sum(paidamt)+sum(camt)) from purchaseaccounts inner join sundry_details d on d.name=distributer where  paydate between @from and @to and typ=1 and d.type='Rct_Debtor' ", con.dupcon)
        cmd3.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd3.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(+1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        rde3 = cmd3.ExecuteReader
        con.dupcon.Close()
        While rde3.Read
            If Not IsDBNull(rde3(0)) = True Then
                oy = rde3(0)
            End If
        End While
        rde2.Close()
        ' Income = opening + period entries - Rct_Debtor receipts + Rct_Debtor amounts found in
        ' purchaseaccounts.
        Return op + ty - tt + oy
    End Function
    Function fetchsales() As Double
        ' Only invoice numbers starting with 'S' count as sales. typ is not filtered.
        Dim cmd As New SqlCommand("Select sum(actualamt) from salesaccounts where paydate between @from and @to and substring( invoiceno ,1,1)='S'", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        ' The To bound is the picker's text, without the extra day the debtor and income queries
        ' add.
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim dtr As SqlDataReader
        Dim op As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        con.dupcon.Close()
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If
        End While
        dtr.Close()
        Return op
    End Function
    Function fetchsalesreturn() As Double
        ' Sums status=1 rows from the three sales masters, with machine sales and dc queue amounts
        ' taken net of tax.
        Dim cmd As New SqlCommand("Select sum(netamt-taxamt) from machine_sale_master where status=1 and saledate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim cmd1 As SqlCommand
        Dim cmd2 As SqlCommand
        Dim dtr As SqlDataReader
        Dim dtr1 As SqlDataReader
        Dim dtr2 As SqlDataReader
        Dim op, ty, ow As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        con.dupcon.Close()
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If
        End While
        dtr.Close()
        ' Spares returns are taken as tamt with no tax deduction, unlike the machine and dc queue
        ' amounts.
        cmd1 = New SqlCommand("Select sum(tamt) from spares_sales_master where status=1 and pdate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dtr1.Read
            If Not IsDBNull(dtr1(0)) = True Then
                ty = dtr1(0)
            End If
        End While
        dtr1.Close()
        cmd2 = New SqlCommand("SELECT  SUM(Grtotal-taxamt) FROM dcqueuemaster  WHERE (Status = 1) AND (salesDate BETWEEN @from  AND @to ) ", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr2 = cmd2.ExecuteReader
        con.dupcon.Close()
        While dtr2.Read
            If Not IsDBNull(dtr2(0)) = True Then
                ow = dtr2(0)
            End If
        End While
        dtr2.Close()
        ' Example: machine 3,000, spares 1,200 and dc queue 800 give 5,000. A master with no
        ' status=1 rows in range adds 0.
        Return op + ty + ow
    End Function
    Function fetchPurchase() As Double
        ' Only purchase numbers starting with 'P' count as purchases. typ is not filtered.
        Dim cmd As New SqlCommand("Select sum(actualamt) from purchaseaccounts where paydate between @from and @to and substring( purchase_no ,1,1)='P'", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        ' Same text bounds as fetchsales, so the Purchase and Sales rows cover the same days.
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim dtr As SqlDataReader
        Dim op As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        con.dupcon.Close()
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If
        End While
        dtr.Close()
        Return op
    End Function
    Function fetchPurchasereturn() As Double
        ' Sums status=1 rows from the machine and spares purchase masters over the range.
        Dim cmd As New SqlCommand("Select sum(tamt) from MECHINE_PURCHASE_MASTER where  status=1 and pdate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim cmd1 As SqlCommand
        Dim dtr As SqlDataReader
        Dim dtr1 As SqlDataReader
        Dim op, op1 As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        con.dupcon.Close()
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If
        End While
        dtr.Close()
        ' The conditions are written in a different order from the machine query, but the filter
        ' is the same: status=1 in the range.
        cmd1 = New SqlCommand("Select sum(tamt) from spares_purchase_master where pdate between @from and @to and status=1", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dtr1.Read
            If Not IsDBNull(dtr1(0)) = True Then
                op1 = dtr1(0)

            End If
        End While
        dtr1.Close()
        ' Example: machine returns 2,500 and spares returns 700 give 3,200.
        Return op + op1
    End Function
    ''' <summary>
    ''' Row 0 of the financial-year table gives the start in column 0 and the end in column 1, shown
    ''' as "start/end". From is set to the start.
    ''' </summary>
    Private Sub TrialBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        ' The Try below reads the year's start and end from row 0 of this table and handles the
        ' case where it has no rows.
        dt = fc.fetch_fina_year
        Try
            ' Rows(0) on an empty table raises IndexOutOfRangeException, which the Catch turns
            ' into the prompt. txtfyear and the From picker then keep their previous values. Other
            ' exception types are not caught here.
            txtfyear.Text = dt.Rows(0)(0) & "/" & dt.Rows(0)(1)
            ' Only the From picker is moved to the year start; the To picker keeps the value it
            ' already had.
            dtpFromdate.Text = dt.Rows(0)(0)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try

        ' Loading the form fills the grid at once, using the same path as the Refresh button.
        bntSearch_Click(sender, e)
    End Sub
    Function fetchopeningbalance() As Double
        ' Net opening = cash + bank + debtors - creditors, with no date filter. Example: 5,000 +
        ' 20,000 + 8,000 - 12,000 = 21,000, which bntSearch_Click shows as a credit.
        Dim cmd As New SqlCommand("Select sum(actualamt) from purchaseAccounts where sstatus=1 and status=0", con.dupcon)
        Dim cmd1 As SqlCommand
        Dim cmd2 As SqlCommand
        Dim cmd3 As SqlCommand
        Dim dtr As SqlDataReader
        Dim dtr2 As SqlDataReader
        Dim dtr1 As SqlDataReader
        Dim dtr3 As SqlDataReader
        Dim suncredit, sunDeb, cash, bank, total As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                suncredit = dtr(0)
            End If
        End While

        ' Opening debtors, likewise across every typ, unlike the typ=0 opening in fetchSunDebtors.
        cmd1 = New SqlCommand("Select sum(actualamt) from salesAccounts where sstatus=1 and status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr1 = cmd1.ExecuteReader
        While dtr1.Read
            If Not IsDBNull(dtr1(0)) = True Then
                sunDeb = dtr1(0)
            End If
        End While
        ' No SUM here. If several rows match, the loop keeps the amount from the last row read.
        cmd2 = New SqlCommand("select amount from cash where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr2 = cmd2.ExecuteReader
        While dtr2.Read
            If Not IsDBNull(dtr2(0)) = True Then
                cash = dtr2(0)
            End If
        End While
        ' Same query as fetchIniBankBal: the total of initial bank amounts.
        cmd3 = New SqlCommand("select sum(iamt) from bankcreation where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr3 = cmd3.ExecuteReader
        While dtr3.Read
            If Not IsDBNull(dtr3(0)) = True Then
                bank = dtr3(0)
            End If
        End While
        total = cash + bank + sunDeb - suncredit

        Return total
    End Function

    ''' <summary>
    ''' Withdrawals grouped by purpose over the range, read by the second loop of bntSearch_Click.
    ''' Both bounds are the pickers' trimmed text.
    ''' </summary>
    Public Function fetchpayment() As DataTable
        Dim da As SqlDataAdapter
        Dim dt As DataTable
        Dim cashtotal As Double = 0
        dt = New DataTable
        ' Column 0 is the purpose and column 1 the summed cash amount. The bank part is fetched
        ' per purpose by fetchpaymentBankAmt.
        da = New SqlDataAdapter("Select purpose,sum(amount)  from withdraw where   status=0 and wdate between @from and @to group by purpose ", con.dupcon)
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim


        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Bank part of Self withdrawals for one purpose, called with column 0 of fetchpaymentself's
    ''' table.
    ''' </summary>
    Function fetchpaymentselfBankAmt(ByVal purpose As String) As Double
        Dim da As SqlDataAdapter
        Dim op, op1 As Double
        ' Same two parts as fetchpaymentBankAmt, limited to paymode 'Self'.
        da = New SqlDataAdapter("Select sum(chamt)  from withdraw where   status=0 and wdate between @from and @to and purpose=@purpose and bankstate=1 and checkstate=0 and paymode='Self'", con.dupcon)
        da.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 250).Value = purpose
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader = da.SelectCommand.ExecuteReader
        Dim da1 As New SqlDataAdapter("Select sum(chamt)  from withdraw where   status=0 and wdate between @from and @to and purpose=@purpose and checkstate=1 and chequestatus=1 and paymode='Self'", con.dupcon)
        da1.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 250).Value = purpose
        da1.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        da1.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader = da1.SelectCommand.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) = True Then
                op = dr(0)
            End If
        End While
        While dr1.Read
            If Not IsDBNull(dr1(0)) = True Then
                op1 = dr1(0)
            End If

        End While
        ' Example: a 2,000 bank transfer plus a 500 cleared cheque for the purpose give 2,500.
        ' Either part with no rows adds 0.
        Return op + op1
    End Function
    ''' <summary>
    ''' Self withdrawals grouped by purpose over the range. Column 0 is the purpose and column 1 the
    ''' summed cash amount, read by the third loop of bntSearch_Click.
    ''' </summary>
    Function fetchpaymentself() As DataTable
        Dim da As SqlDataAdapter
        Dim dt As DataTable
        Dim cashtotal As Double = 0
        dt = New DataTable
        da = New SqlDataAdapter("Select purpose,sum(amount)  from withdraw where   status=0 and paymode='Self'  and wdate between @from and @to group by purpose ", con.dupcon)
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim


        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Called for each purpose row of fetchpayment's table, twice per row in bntSearch_Click.
    ''' </summary>
    Function fetchpaymentBankAmt(ByVal purpose As String) As Double
        Dim da As SqlDataAdapter
        Dim op, op1 As Double
        ' Bank part of a purpose: rows with bankstate=1 and checkstate=0, plus rows with
        ' checkstate=1 and chequestatus=1. Each part is 0 when nothing matches.
        da = New SqlDataAdapter("Select sum(chamt)  from withdraw where   status=0 and wdate between @from and @to and purpose=@purpose and bankstate=1  and checkstate=0", con.dupcon)
        da.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 250).Value = purpose
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader = da.SelectCommand.ExecuteReader
        Dim da1 As New SqlDataAdapter("Select sum(chamt)  from withdraw where   status=0 and wdate between @from and @to and purpose=@purpose and checkstate=1 and chequestatus=1 ", con.dupcon)
        da1.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 250).Value = purpose
        da1.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        da1.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader = da1.SelectCommand.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) = True Then
                op = dr(0)
            End If
        End While
        While dr1.Read
            If Not IsDBNull(dr1(0)) = True Then
                op1 = dr1(0)
            End If

        End While

        ' Example: bank transfers of 1,000 plus cleared cheques of 250 give 1,250.
        Return op + op1
    End Function
    ''' <summary>
    ''' Payments grouped by station name over the range. Column 0 is stationname and column 1 the
    ''' summed paidamt, read by the first loop of bntSearch_Click.
    ''' </summary>
    Function fetchreceipt() As DataTable
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        da = New SqlDataAdapter("Select stationname,sum(paidamt) from payment where  status=0 and pdate between @from and @to group by stationname", con.dupcon)
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        ' The upper bound is the To value plus one day, matching fetchreceiptBankamt, so receipts
        ' later on the To date are counted.
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(+1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Function fetchreceiptBankamt(ByVal purpose As String) As Double
        Dim da As SqlDataAdapter
        Dim da1 As SqlDataAdapter
        Dim dr, dr1 As SqlDataReader
        Dim op, op1 As Double
        ' The purpose argument is matched against stationname. Rows with cashstate=1 are added to
        ' rows with Checkstate=1 and chequestatus=1.
        da = New SqlDataAdapter("Select sum(camt) from payment where  status=0 and pdate between @from and @to and stationname=@stationname and cashstate=1", con.dupcon)
        da.SelectCommand.Parameters.Add("@stationname", SqlDbType.VarChar, 200).Value = purpose
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 20).Value = dtpFromdate.Text.Trim
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 20).Value = dtpTodate.Value.AddDays(+1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = da.SelectCommand.ExecuteReader
        con.dupcon.Close()
        While dr.Read()
            If Not IsDBNull(dr(0)) = True Then
                op = dr(0)
            End If
        End While
        dr.Close()
        da1 = New SqlDataAdapter("Select sum(camt) from payment where  status=0 and pdate between @from and @to and stationname=@stationname and Checkstate=1 and chequestatus=1", con.dupcon)
        da1.SelectCommand.Parameters.Add("@stationname", SqlDbType.VarChar, 200).Value = purpose
        da1.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 20).Value = dtpFromdate.Text.Trim
        da1.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 20).Value = dtpTodate.Value.AddDays(+1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr1 = da1.SelectCommand.ExecuteReader
        con.dupcon.Close()
        While dr1.Read()
            If Not IsDBNull(dr1(0)) = True Then
                op1 = dr1(0)
            End If
        End While
        dr1.Close()
        ' Example: 900 with cashstate=1 plus 400 by cleared cheque give 1,300 for the station.
        Return op + op1
    End Function
    ''' <summary>
    ''' Read by both grid builders for the Cash row. In btnDetailed_Click it is also taken off
    ''' getcashinhand for the Current Asset[Cash] row.
    ''' </summary>
    Function fetchIniCash() As Double
        Dim dr As SqlDataReader
        ' No SUM here. With several status=0 rows the last amount read is returned, and with none
        ' it returns 0.
        Dim cmd As New SqlCommand("select amount from cash where status=0", con.dupcon)
        Dim cash As Double = 0
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        con.dupcon.Close()
        dr = cmd.ExecuteReader
        While dr.Read
            If Not IsDBNull(dr(0)) = True Then
                cash = dr(0)
            End If
        End While
        dr.Close()
        Return cash
    End Function
    ''' <summary>
    ''' Read by both grid builders for the Bank row. In btnDetailed_Click it is also taken off
    ''' getbankbalance for the Current Asset[Bank] row.
    ''' </summary>
    Function fetchIniBankBal() As Double
        Dim dr As SqlDataReader
        ' Total of all initial bank amounts, with no date filter. It returns 0 when there are no
        ' rows.
        Dim cmd As New SqlCommand("select sum(iamt) from bankcreation where status=0", con.dupcon)
        Dim bank As Double = 0
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) = True Then
                bank = dr(0)
            End If
        End While
        dr.Close()
        Return bank
    End Function
    Function fetchsalestax() As Double
        ' Sales tax for the range, from three sales masters with status=0.
        Dim cmd As New SqlCommand("Select sum(taxAmt) from machine_sale_master where status=0 and saledate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim cmd1 As SqlCommand
        Dim cmd2 As SqlCommand
        Dim dtr As SqlDataReader
        Dim dtr1 As SqlDataReader
        Dim dtr2 As SqlDataReader
        Dim op, ty, ow As Double
        Dim total As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If
        End While
        ' Spares sales contribute nettaxamt, while the other two masters contribute their taxamt
        ' columns.
        cmd1 = New SqlCommand("Select sum(nettaxamt) from spares_sales_master where status=0 and pdate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dtr1.Read
            If Not IsDBNull(dtr1(0)) = True Then
                ty = dtr1(0)
            End If
        End While
        cmd2 = New SqlCommand("SELECT  SUM(taxamt) FROM dcqueuemaster  WHERE (Status = 0) AND (salesDate BETWEEN @from  AND @to )", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr2 = cmd2.ExecuteReader
        con.dupcon.Close()
        While dtr2.Read
            If Not IsDBNull(dtr2(0)) = True Then
                ow = dtr2(0)
            End If
        End While
        dtr2.Close()
        ' Example: 1,000 + 500 + 300 = 1,800. With fetchPurchasetax at 1,200, btnDetailed_Click
        ' shows Tax Collected as Credit 600.00.
        total = op + ty + ow

        Return total
    End Function
    ''' <summary>
    ''' AMC amounts with status=0, for contracts whose fromdate falls in the range. op stays 0 when
    ''' the sum is NULL.
    ''' </summary>
    Function fetchAmc() As Double
        Dim op As Double = 0

        Dim cmd As New SqlCommand("SELECT   Sum(amcamount) FROM AMC_DETAILS  WHERE  (status = 0) And (fromdate between @from and @to)", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim

        Dim dtr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        con.dupcon.Close()
        dtr = cmd.ExecuteReader

        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If
        End While
        dtr.Close()
        Return op
    End Function
    ''' <summary>
    ''' Sum of collectionamt on status=0 stamping requests whose reqdate is in the range.
    ''' </summary>
    Function fetchStampingCollected() As Double
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim op As Double = 0
        cmd = New SqlCommand("SELECT   Sum(collectionamt) FROM  stampingrequest WHERE (status = 0)And reqdate  between @from And @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) = True Then
                op = dr(0)
            End If

        End While
        dr.Close()
        Return op
    End Function
    ''' <summary>
    ''' Same filter as fetchStampingCollected, but summing totalamt from stampingrequestMaster.
    ''' </summary>
    Function fetchStamping() As Double
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim op As Double = 0
        cmd = New SqlCommand("SELECT   Sum(totalamt) FROM  stampingrequestMaster WHERE (status = 0)And reqdate  between @from And @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        dr = cmd.ExecuteReader

        While dr.Read
            If Not IsDBNull(dr(0)) = True Then
                op = dr(0)
            End If

        End While

        Return op
    End Function
    ''' <summary>
    ''' Sum of TotAmt on status=0 service records whose ServiceDate is in the range. Here the reader
    ''' is closed before the connection.
    ''' </summary>
    Function fetchServiceCharge() As Double
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim op As Double = 0
        cmd = New SqlCommand("SELECT Sum(TotAmt) FROM SERVICE_DETAILS  WHERE  (status = 0) AND (ServiceDate BETWEEN @from AND @to)", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        dr = cmd.ExecuteReader

        While dr.Read
            If Not IsDBNull(dr(0)) = True Then
                op = dr(0)
            End If

        End While
        dr.Close()
        con.dupcon.Close()
        Return op
    End Function
    Function fetchPurchasetax() As Double
        ' Purchase tax for the range, from the machine and spares purchase masters.
        Dim cmd As New SqlCommand("Select sum(nettaxamt) from MECHINE_PURCHASE_MASTER where  status=0 and pdate between @from and @to ", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim cmd1 As SqlCommand
        Dim dtr As SqlDataReader
        Dim dtr1 As SqlDataReader
        Dim op, op1, ro As Double

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If
        End While
        dtr.Close()
        con.dupcon.Close()
        cmd1 = New SqlCommand("Select sum(nettaxamt) from spares_purchase_master where  status=0 and pdate between @from and @to ", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr1 = cmd1.ExecuteReader
        While dtr1.Read
            If Not IsDBNull(dtr1(0)) = True Then
                op1 = dtr1(0)
            End If
        End While
        dtr1.Close()
        con.dupcon.Close()
        ' Example: machine 800 plus spares 400 give 1,200, the figure btnDetailed_Click compares
        ' against fetchsalestax.
        ro = op + op1
        Return ro
    End Function
    Public Function fetchsalesCheck() As Double
        ' Type=0 cheques with chequestatus=0 and a positive amount. bntSearch_Click adds this
        ' figure to the debtor total.
        Dim cmd As New SqlCommand("select Sum(amount) from bank_detailsnew   where status=0 and chequestatus=0 and Type=0 and  amount>0 and checkstate=1 and cancelstate=0  and state='false' and pdate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim dtr As SqlDataReader
        Dim op As Double = 0
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If

        End While
        dtr.Close()
        con.dupcon.Close()
        Return op
    End Function
    Public Function fetchPurchaseCheck() As Double
        ' Type=1 counterpart of fetchsalesCheck. bntSearch_Click adds this figure to the creditor
        ' total.
        Dim cmd As New SqlCommand("select sum(amount) from bank_detailsnew   where status=0 and chequestatus=0 and Type=1 and  amount>0 and checkstate=1 and cancelstate=0 and pdate between @from and @to", con.dupcon)
        ' Same text bounds as fetchsalesCheck, so the creditor and debtor cheque figures cover the
        ' same days.
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim dtr As SqlDataReader
        Dim op As Double = 0
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If

        End While
        dtr.Close()
        con.dupcon.Close()
        Return op
    End Function

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The label text is set before Show, so it is in place when the preview form appears. The
        ' Integer 10 is converted to text by the assignment.
        PrintPriview.lblprint.Text = 10
        PrintPriview.Show()
    End Sub
    ''' <summary>
    ''' Copies the grid into a DataTable with untyped columns, one row per grid row. Cells left
    ''' empty stay empty. The date range is repeated as short date strings on every row.
    ''' </summary>
    Function trialBalanceprint() As DataTable
        Dim dt As New DataTable
        ' A column added by name alone has DataType String, so the grid values stored below are
        ' held as text.
        dt.Columns.Add("particulers")
        dt.Columns.Add("Credit")
        dt.Columns.Add("Debit")
        dt.Columns.Add("mindate")
        dt.Columns.Add("maxdate")
        Dim dr As Integer
        ' Stops at Count - 2, so the last grid row is not copied. After bntSearch_Click that row
        ' is the blank one added last. AllowUserToAddRows is False, so the grid has no extra
        ' new-row placeholder.
        For dr = 0 To dgv.Rows.Count - 2
            dt.Rows.Add()
            ' dt.Rows(dr) lines up with grid row dr because one table row is added per pass, in
            ' grid order.
            dt.Rows(dr)("particulers") = dgv.Rows(dr).Cells("colParticulers").Value
            dt.Rows(dr)("Credit") = dgv.Rows(dr).Cells("colCredit").Value
            dt.Rows(dr)("Debit") = dgv.Rows(dr).Cells("colDebit").Value
            ' mindate and maxdate use the pickers' Value, so they show the chosen dates in short
            ' form, even though most queries read the pickers' text.
            dt.Rows(dr)("mindate") = dtpFromdate.Value.ToShortDateString()
            dt.Rows(dr)("maxdate") = dtpTodate.Value.ToShortDateString

        Next
        Return dt

    End Function
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Renders the form into a bitmap the size of the grid, starting at the form's top-left
        ' corner rather than at the grid's location.
        Dim bmp As New Bitmap(dgv.Width, dgv.Height)
        Me.DrawToBitmap(bmp, New Rectangle(0, 0, dgv.Width, dgv.Height))
        ' The bitmap is drawn at the page's top-left corner at its own size, with no scaling to
        ' the page.
        e.Graphics.DrawImage(bmp, 0, 0)
    End Sub

    Private Sub dgv_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellDoubleClick
        ' Rows with no particulars, such as the footer and blank rows, compare equal to "" because
        ' VB treats Nothing as an empty string here. For those rows nothing opens.
        If dgv.CurrentRow.Cells("colParticulers").Value = "" Then
        Else
            ' Rows are matched by their label text with case and outer spaces ignored. The labels
            ' written in bntSearch_Click and btnDetailed_Click must keep the same wording.
            If ((dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "CASH") Or (dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "CURRENT ASSET[CASH]")) Then
                ' cashinhandreport and bankbalreport open with no range passed to them, unlike the
                ' voucher, receipt and payment reports below.
                cashinhandreport.Show()
            End If
            If ((dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "BANK") Or (dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "CURRENT ASSET[BANK]")) Then
                bankbalreport.Show()
            End If

            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "OTHER EXPENSES" Then
                ' The voucher report receives the range as short date strings and PAYMENT as its
                ' type. MdiParent is set after Show.
                VoucherReport.FromDate = dtpFromdate.Value.ToShortDateString
                VoucherReport.ToDate = dtpTodate.Value.ToShortDateString
                VoucherReport.Trn_Type = "PAYMENT"
                VoucherReport.Show()
                VoucherReport.MdiParent = master1

            End If
            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "OTHER INCOME" Then
                ' Same as the Other Expenses case, with RECEIPT as the type.
                VoucherReport.FromDate = dtpFromdate.Value.ToShortDateString
                VoucherReport.ToDate = dtpTodate.Value.ToShortDateString
                VoucherReport.Trn_Type = "RECEIPT"
                VoucherReport.Show()
                VoucherReport.MdiParent = master1
            End If
            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "VAT COLLECTED" Then

            End If
            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "VAT PAID" Then

            End If
            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "SALES" Then

            End If
            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "PURCHASE" Then

            End If

            If (dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "SUNDRY CREDITOR OR PAYABLE") Then

                ' Only the creditor heading opens sundrydetailsOld.
                sundrydetailsOld.Show()
            End If
            ' Index 7 is the first row after the seven fixed rows (Opening Balance to Sundry
            ' Debtor). From there on, a credit opens the receipt report and a debit opens the
            ' payment report, and a row holding both opens both. Val of the underline strings is
            ' 0, so separator rows open neither.
            If e.RowIndex >= 7 And Val(dgv.CurrentRow.Cells("colCredit").Value) <> 0 Then
                ReceiptEntryReport.dtpFrom.Value = dtpFromdate.Value
                ' The report's To is one day past this screen's To, the same extra day
                ' fetchreceipt and fetchreceiptBankamt add.
                ReceiptEntryReport.dtpTo.Value = dtpTodate.Value.AddDays(1)
                ' The row label goes in as the purpose, so the report is filtered by the station
                ' name or the prefixed Self label written by bntSearch_Click.
                ReceiptEntryReport.cboPurpose.Text = dgv.CurrentRow.Cells("colParticulers").Value
                ReceiptEntryReport.txtfyear.Text = txtfyear.Text
                ReceiptEntryReport.Show()
                ReceiptEntryReport.MdiParent = master1
            End If
            If e.RowIndex >= 7 And Val(dgv.CurrentRow.Cells("colDebit").Value) <> 0 Then
                paymentreport.dtpFrom.Value = dtpFromdate.Value
                ' Same one-day extension and label hand-off as the receipt branch, into
                ' paymentreport's purpose box.
                paymentreport.dtpTo.Value = dtpTodate.Value.AddDays(1)
                paymentreport.cbxPurpose.Text = dgv.CurrentRow.Cells("colParticulers").Value
                paymentreport.txtfyear.Text = txtfyear.Text
                paymentreport.Show()
                paymentreport.MdiParent = master1
            End If
        End If
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick

    End Sub
    ''' <summary>
    ''' Returns name and bal of status=0 sundry_details rows of the given type. btnDetailed_Click
    ''' calls it with "Creditor" and then "Debtor".
    ''' </summary>
    Public Function fetchSunCreditorsDetailed(ByVal type As String) As DataTable
        Dim op As Double = 0
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        ' The sign of bal decides, in btnDetailed_Click, which side column receives the party
        ' amount.
        da = New SqlDataAdapter("Select name,bal from sundry_details where type=@type and status=0", con.dupcon)
        da.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Detailed layout: the first 17 rows are added up front, and headings are written by offset
    ''' from m. Each party line calls Rows.Add once, which keeps spare rows below the last index
    ''' written.
    ''' </summary>
    Private Sub btnDetailed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetailed.Click
        dgv.Rows.Clear()
        Dim op As Double = fetchopeningbalance()
        Dim dtsun As New DataTable
        Dim dtcredit As New DataTable
        Dim m, l As Integer
        Dim sum1 As Double
        Dim sum2 As Double
        ' m starts at 0 because the grid was just cleared.
        m = dgv.Rows.Count
        ' Example: with 3 creditors and 2 debtors, Vat Paid lands on index m + 12 = 17 with m = 5,
        ' and the grid ends with 17 + 5 = 22 rows. With no parties, Vat Paid is on row 12 and 17
        ' rows exist.
        dgv.Rows.Add(17)
        dgv.Rows(m).Cells("colParticulers").Value = "Opening Balance"

        ' Same opening rule as bntSearch_Click: a positive op goes to Credit, and a zero or
        ' negative op shows its magnitude in Debit.
        If op > 0 Then
            dgv.Rows(m).Cells("colCredit").Value = op
            sum1 += op
        Else
            dgv.Rows(m).Cells("colDebit").Value = -op
            sum2 = sum2 - op
        End If
        dgv.Rows(m + 1).Cells("colParticulers").Value = "Bank"
        dgv.Rows(m + 1).Cells("colDebit").Value = fetchIniBankBal()
        ' As in bntSearch_Click, Bank and Cash are debit-only. The same initial figures are taken
        ' off the Current Asset rows below.
        sum2 = sum2 + fetchIniBankBal()
        dgv.Rows(m + 2).Cells("colParticulers").Value = "Cash"
        dgv.Rows(m + 2).Cells("colDebit").Value = fetchIniCash()
        sum2 = sum2 + fetchIniCash()
        dgv.Rows(m + 3).Cells("colParticulers").Value = "Current Asset[Bank]"


        ' Unlike bntSearch_Click, these two rows take the initial bank or cash figure off the
        ' period figure. Example: bank 50,000 less initial 20,000 gives Debit 30,000.00.
        If getbankbalance() - fetchIniBankBal() > 0 Then
            dgv.Rows(m + 3).Cells("colDebit").Value = getbankbalance() - fetchIniBankBal()
            sum2 = sum2 + getbankbalance() - fetchIniBankBal()
        Else
            dgv.Rows(m + 3).Cells("colCredit").Value = -(getbankbalance() - fetchIniBankBal())
            sum1 = sum1 - (getbankbalance() - fetchIniBankBal())

        End If
        dgv.Rows(m + 4).Cells("colParticulers").Value = "Current Asset[Cash]"
        ' Example: cash movement 8,000 less initial 10,000 gives -2,000. That is shown as Credit
        ' 2,000.00, with sum1 up by 2,000.
        If getcashinhand() - fetchIniCash() > 0 Then
            dgv.Rows(m + 4).Cells("colDebit").Value = getcashinhand() - fetchIniCash()
            sum2 = sum2 + getcashinhand() - fetchIniCash()
        Else
            dgv.Rows(m + 4).Cells("colCredit").Value = -(getcashinhand() - fetchIniCash())
            sum1 = sum1 - (getcashinhand() - fetchIniCash())
        End If
        dgv.Rows(m + 5).Cells("colParticulers").Value = "Sundry Creditor or Payable"
        ' Same creditor rule and sign handling as bntSearch_Click.
        If fetchSunCreditors() + fetchPurchaseCheck() > 0 Then
            dgv.Rows(m + 5).Cells("colCredit").Value = fetchSunCreditors() + fetchPurchaseCheck()
            sum1 = sum1 + fetchSunCreditors() + fetchPurchaseCheck()
        Else
            dgv.Rows(m + 5).Cells("colDebit").Value = -(fetchSunCreditors() + fetchPurchaseCheck())
            sum2 = sum2 - (fetchSunCreditors() + fetchPurchaseCheck())
        End If
        dtsun = fetchSunCreditorsDetailed("Creditor")
        ' l tracks the last row written. Starting it at the creditor heading makes the first party
        ' line l + 1, the row right under the heading.
        l = m + 5

        For glc = 0 To dtsun.Rows.Count - 1
            l = l + 1
            ' One row is added per party, so the rows reserved at the start stay ahead of the
            ' index being written.
            dgv.Rows.Add()
            If dtsun.Rows.Count > 0 Then
                dgv.Rows(l).Cells("colParticulers").Value = dtsun.Rows(glc)(0)
                dgv.Rows(l).Cells("colParticulers").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Party balances go in the side columns colCamt and colDamt and are not added to
                ' sum1 or sum2. For creditors a positive bal is a credit; for debtors a positive
                ' bal is a debit.
                If dtsun.Rows(glc)(1) > 0 Then
                    dgv.Rows(l).Cells("colCamt").Value = dtsun.Rows(glc)(1)
                Else
                    ' Example: a creditor bal of -350 writes 350 in colDamt.
                    dgv.Rows(l).Cells("colDamt").Value = -(dtsun.Rows(glc)(1))
                End If

            End If

        Next
        ' Moves m so that m + 6 is the row just after the last creditor party line. Example: m = 0
        ' and 3 creditors gives l = 8 and m = 3, so the debtor heading lands on row 9.
        m = l - 5
        dgv.Rows(m + 6).Cells("colParticulers").Value = "Sundry Debtor Or Bill Receivable"
        ' Same debtor rule as bntSearch_Click, written to the heading row just after the creditor
        ' parties.
        If fetchSunDebtors() + fetchsalesCheck() > 0 Then
            dgv.Rows(m + 6).Cells("colDebit").Value = fetchSunDebtors() + fetchsalesCheck()
            sum2 = sum2 + fetchSunDebtors() + fetchsalesCheck()
        Else
            dgv.Rows(m + 6).Cells("colCredit").Value = -(fetchSunDebtors() + fetchsalesCheck())
            sum1 = sum1 - (fetchSunDebtors() + fetchsalesCheck())
        End If

        ' dtcredit holds the Debtor rows.
        dtcredit = fetchSunCreditorsDetailed("Debtor")
        ' Skips one row to step past the debtor heading at l + 1.
        l = l + 1
        For g = 0 To dtcredit.Rows.Count - 1
            l = l + 1
            dgv.Rows.Add()
            If dtcredit.Rows.Count > 0 Then

                dgv.Rows(l).Cells("colParticulers").Value = dtcredit.Rows(g)(0)
                dgv.Rows(l).Cells("colParticulers").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Example: a debtor bal of 1,200 writes 1,200 in colDamt, while a bal of -400
                ' writes 400 in colCamt.
                If dtcredit.Rows(g)(1) > 0 Then
                    dgv.Rows(l).Cells("colDamt").Value = dtcredit.Rows(g)(1)
                Else
                    dgv.Rows(l).Cells("colCamt").Value = -(dtcredit.Rows(g)(1))


                End If

            End If
        Next

        ' Same shift for the rows that follow. Example: l = 9 with 2 debtors gives l = 11 and m =
        ' 5, so Purchase lands on row 12.
        m = l - 6

        dgv.Rows(m + 7).Cells("colParticulers").Value = "Purchase"
        ' Purchase is debit-only, as in bntSearch_Click.
        dgv.Rows(m + 7).Cells("colDebit").Value = fetchPurchase()
        sum2 = sum2 + fetchPurchase()
        dgv.Rows(m + 8).Cells("colParticulers").Value = "Freight Received"
        ' The Freight Received row takes fetchPurchaseFreight, the machine purchase freight total,
        ' as a debit.
        dgv.Rows(m + 8).Cells("colDebit").Value = fetchPurchaseFreight()
        sum2 = sum2 + fetchPurchaseFreight()
        dgv.Rows(m + 9).Cells("colParticulers").Value = "Sales"
        ' Sales is credit-only, as in bntSearch_Click.
        dgv.Rows(m + 9).Cells("colCredit").Value = fetchsales()
        sum1 = sum1 + fetchsales()

        dgv.Rows(m + 10).Cells("colParticulers").Value = "Tax Collected"
        ' Net tax: a surplus of sales tax is a credit, otherwise the surplus of purchase tax is a
        ' debit. Example: sales tax 1,800 and purchase tax 1,200 give Credit 600.00.
        If fetchsalestax() > fetchPurchasetax() Then

            ' fetchsalestax and fetchPurchasetax each run again for the test, the cell and the
            ' sum. Equal totals take the Else branch and show Debit 0.
            dgv.Rows(m + 10).Cells("colCredit").Value = fetchsalestax() - fetchPurchasetax()
            sum1 = sum1 + fetchsalestax() - fetchPurchasetax()
        Else
            dgv.Rows(m + 10).Cells("colDebit").Value = fetchPurchasetax() - fetchsalestax()
            sum2 = sum2 + fetchPurchasetax() - fetchsalestax()
        End If

        ' The gross tax figures sit in the side columns only, so they do not change sum1 or sum2.
        dgv.Rows(m + 11).Cells("colParticulers").Value = "Vat Collected"
        dgv.Rows(m + 11).Cells("colParticulers").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv.Rows(m + 11).Cells("colCamt").Value = fetchsalestax()
        dgv.Rows(m + 12).Cells("colParticulers").Value = "Vat Paid"
        dgv.Rows(m + 12).Cells("colParticulers").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv.Rows(m + 12).Cells("colDamt").Value = fetchPurchasetax()

    End Sub
    ''' <summary>
    ''' Freight from the machine and spares sales masters, status=0, over the range; the method
    ''' returns op + op1.
    ''' </summary>
    Function fetchSalesFreight() As Double
        Dim cmd As New SqlCommand("Select sum(fright) from machine_sale_master where  status=0 and saledate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim cmd1 As SqlCommand
        Dim cmd2 As SqlCommand
        Dim op2 As Double
        Dim dtr As SqlDataReader
        Dim dtr1 As SqlDataReader
        Dim dtr2 As SqlDataReader
        Dim op As Double
        Dim op1 As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If
        End While
        dtr.Close()
        con.dupcon.Close()
        cmd1 = New SqlCommand("Select sum(Discount) from dcqueuemaster where  salesdate between @from and @to and status=0", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr1 = cmd1.ExecuteReader
        While dtr1.Read
            If Not IsDBNull(dtr1(0)) = True Then
                op2 = dtr1(0)
            End If
        End While
        dtr1.Close()
        con.dupcon.Close()
        cmd2 = New SqlCommand("Select sum(freight) from spares_sales_master where  pdate between @from and @to and status=0", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr2 = cmd2.ExecuteReader

        While dtr2.Read
            If Not IsDBNull(dtr2(0)) = True Then
                op1 = dtr2(0)
            End If
        End While
        dtr2.Close()
        con.dupcon.Close()
        Return op + op1

    End Function
    ''' <summary>
    ''' Machine purchase freight (the fright column), status=0, for the range. It is read by
    ''' btnDetailed_Click's Freight Received row.
    ''' </summary>
    Function fetchPurchaseFreight() As Double
        Dim cmd As New SqlCommand("Select sum(fright) from MECHINE_PURCHASE_MASTER where  status=0 and pdate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim op As Double = 0
        Dim dtr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If

        End While
        dtr.Close()
        con.dupcon.Close()
        Return op
    End Function
    ''' <summary>
    ''' No SUM and no status condition here: the loop keeps Paidamt from the last row read, or 0
    ''' when none match.
    ''' </summary>
    Function fetchDcAmountCollected() As Double
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim op As Double = 0
        cmd = New SqlCommand("SELECT    Paidamt  FROM    dcqueuemaster   WHERE  (SalesDate BETWEEN @from AND @to)", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) = True Then
                op = dr(0)
            End If
        End While
        dr.Close()
        Return op

    End Function
    ''' <summary>
    ''' Same as fetchDcAmountCollected but limited to status=1 rows; again the last row read wins.
    ''' </summary>
    Function fetchDcAmountReturn() As Double
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim op As Double = 0
        cmd = New SqlCommand("SELECT    Paidamt  FROM    dcqueuemaster   WHERE  (SalesDate BETWEEN @from AND @to) and status=1", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) = True Then
                op = dr(0)
            End If
        End While
        dr.Close()
        Return op

    End Function
    ''' <summary>
    ''' Discount totals from the machine and spares purchase masters, status=0, over the range,
    ''' added together.
    ''' </summary>
    Function fetchPurchaseDisc() As Double
        Dim cmd As New SqlCommand("Select sum(discount) from MECHINE_PURCHASE_MASTER where status=0 and pdate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim dtr As SqlDataReader
        Dim op As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        con.dupcon.Close()
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If

        End While
        dtr.Close()
        Dim op1 As Double
        Dim cmd1 As New SqlCommand("Select sum(discount) from spares_purchase_master where status=0 and pdate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim dtr1 As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dtr1.Read
            If Not IsDBNull(dtr1(0)) = True Then
                op1 = dtr1(0)
            End If

        End While
        dtr1.Close()
        Return op + op1


    End Function
    ''' <summary>
    ''' Discount totals from the three sales masters, status=0, over the range.
    ''' </summary>
    Function fetchsalesDisc() As Double
        Dim cmd As New SqlCommand("Select sum(Discount) from machine_sale_master where  saledate between @from and @to and status=0", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim dtr As SqlDataReader
        Dim op As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr = cmd.ExecuteReader
        con.dupcon.Close()
        While dtr.Read
            If Not IsDBNull(dtr(0)) = True Then
                op = dtr(0)
            End If

        End While
        dtr.Close()

        Dim cmd1 As New SqlCommand("Select sum(Discount) from spares_sales_master where  pdate between @from and @to and status=0", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim dtr1 As SqlDataReader
        Dim op1 As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dtr1.Read
            If Not IsDBNull(dtr1(0)) = True Then
                op1 = dtr1(0)
            End If

        End While
        dtr1.Close()
        Dim cmd2 As New SqlCommand("Select sum(Discount) from dcqueuemaster where  salesdate between @from and @to and status=0", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim dtr2 As SqlDataReader
        Dim op2 As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dtr2 = cmd2.ExecuteReader
        con.dupcon.Close()
        While dtr2.Read
            If Not IsDBNull(dtr2(0)) = True Then
                op2 = dtr2(0)
            End If

        End While
        dtr2.Close()
        ' Example: machine 150, spares 60 and dc queue 40 give 250.
        Return op + op1 + op2
    End Function

End Class
