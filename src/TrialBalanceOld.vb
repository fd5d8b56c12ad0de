' Builds a trial-balance style listing in the dgv grid from SQL Server tables, limited to the
' dates in dtpFromdate and dtpTodate. Two button handlers fill the grid: bntSearch_Click writes a
' fixed summary, and btnDetailed_Click writes a variant with per-party balance rows under the
' sundry headings. For each figure they call one of the fetch or get functions, each of which runs
' one to four queries and returns a Double built from their results. Rows whose sign can vary are
' written to colCredit or colDebit by sign, with negatives flipped into the other column. Every
' query runs on con.dupcon, which each function opens only when it is closed. Loading the form
' sets the from date from the financial-year table and then runs the summary, so the grid is
' filled as soon as the form opens.
Imports System.Data.SqlClient
Public Class TrialBalanceOld
    Dim fc As New Finantialclass
    ''' <summary>
    ''' con.dupcon is the one connection passed to every SqlCommand and SqlDataAdapter below, so
    ''' each query function checks its State before opening it rather than assuming it is closed.
    ''' </summary>
    Dim con As New connectionclass
    Dim oper As New operations
    Dim com As New companyregisteration

    ''' <summary>
    ''' Rebuilds the summary from scratch. It writes 23 fixed label rows, then one row per group
    ''' from the receipt, payment and self-payment tables, then a totals footer. sumdr and sumcr
    ''' accumulate every amount put in colDebit and colCredit so the footer shows both column
    ''' totals. Each fetch function is called once to show a value and again to add it, so every
    ''' figure is queried at least twice, and the shown value and the summed value come from
    ''' separate queries.
    ''' </summary>
    Private Sub bntSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntSearch.Click
        Dim opval, sumdr, sumcr As Double
        ' Clearing first makes the handler repeatable: the Load handler calls it, and a second
        ' click rebuilds the grid instead of appending a second report below the first.
        dgv.Rows.Clear()
        Dim table, table2, table3 As DataTable
        Dim n As Integer
        opval = fetchopeningbalance()
        table3 = New DataTable
        table3 = oper.selecttype(com.fetch_company())
        ' n is the index where the fixed block starts, which after Clear is the new-row
        ' placeholder's position. Rows.Add(23) then creates rows n through n+22, which the
        ' following lines address by offset.
        n = dgv.NewRowIndex
        dgv.Rows.Add(23)
        dgv.Rows(n).Cells("colParticulers").Value = "Opening Balance"
        ' A positive opening balance goes to credit. Otherwise its negation goes to debit, for
        ' example opval = -5000 shows 5000 under colDebit and adds 5000 to sumdr. Zero lands in
        ' the debit branch and shows 0.
        If opval > 0 Then
            dgv.Rows(n).Cells("colCredit").Value = opval
            sumcr = sumcr + opval
        Else
            dgv.Rows(n).Cells("colDebit").Value = -opval
            sumdr = sumdr - opval
        End If

        ' The initial bank and cash figures are always written as debits with no sign test, so a
        ' negative result from fetchIniBankBal or fetchIniCash would show as a negative debit.
        dgv.Rows(n + 1).Cells("colParticulers").Value = "Bank"
        dgv.Rows(n + 1).Cells("colDebit").Value = fetchIniBankBal()
        sumdr = sumdr + fetchIniBankBal()
        dgv.Rows(n + 2).Cells("colParticulers").Value = "Cash"
        dgv.Rows(n + 2).Cells("colDebit").Value = fetchIniCash()
        sumdr = sumdr + fetchIniCash()
        dgv.Rows(n + 3).Cells("colParticulers").Value = "Current Asset[Bank]"
        ' getbankbalance is evaluated in the test and again in the chosen branch, so each
        ' evaluation runs its query anew. A zero balance falls to the Else branch and shows 0 as a
        ' credit.
        If getbankbalance() > 0 Then

            dgv.Rows(n + 3).Cells("colDebit").Value = getbankbalance()
            sumdr = sumdr + getbankbalance()
        Else

            dgv.Rows(n + 3).Cells("colCredit").Value = -getbankbalance()
            sumcr = sumcr - getbankbalance()
        End If
        dgv.Rows(n + 4).Cells("colParticulers").Value = "Current Asset[Cash]"
        ' Cash follows the same rule as bank: a positive net movement is a debit and a
        ' non-positive one is shown negated as a credit, for example -300 shows 300 under
        ' colCredit and adds 300 to sumcr.
        If getcashinhand() > 0 Then

            dgv.Rows(n + 4).Cells("colDebit").Value = getcashinhand()
            sumdr = sumdr + getcashinhand()
        Else

            dgv.Rows(n + 4).Cells("colCredit").Value = -getcashinhand()
            sumcr = sumcr - getcashinhand()
        End If

        dgv.Rows(n + 5).Cells("colParticulers").Value = "Sundry Creditor or Payable"
        ' The payable figure is the creditor balance plus uncleared purchase cheques. For example,
        ' 11000 from fetchSunCreditors and 2000 from fetchPurchaseCheck gives a 13000 credit. A
        ' net of -1500 instead shows 1500 as a debit.
        If fetchSunCreditors() + fetchPurchaseCheck() > 0 Then
            dgv.Rows(n + 5).Cells("colCredit").Value = fetchSunCreditors() + fetchPurchaseCheck()
            sumcr = sumcr + fetchSunCreditors() + fetchPurchaseCheck()
        Else
            dgv.Rows(n + 5).Cells("colDebit").Value = -(fetchSunCreditors() + fetchPurchaseCheck())
            sumdr = sumdr - (fetchSunCreditors() + fetchPurchaseCheck())
        End If
        dgv.Rows(n + 6).Cells("colParticulers").Value = "Sundry Debtor Or Bill Receivable"
        ' Receivables mirror payables with the sides swapped: debtor balance plus uncleared sales
        ' cheques is a debit when positive and a credit when not.
        If fetchSunDebtors() + fetchsalesCheck() > 0 Then
            dgv.Rows(n + 6).Cells("colDebit").Value = fetchSunDebtors() + fetchsalesCheck()
            sumdr = sumdr + fetchSunDebtors() + fetchsalesCheck()
        Else
            dgv.Rows(n + 6).Cells("colCredit").Value = -(fetchSunDebtors() + fetchsalesCheck())
            sumcr = sumcr - (fetchSunDebtors() + fetchsalesCheck())
        End If
        ' From here through row n+22 each figure goes to a fixed column without a sign test, so a
        ' negative result shows as a negative amount in that column and reduces its total.
        dgv.Rows(n + 7).Cells("colParticulers").Value = "Purchase"
        dgv.Rows(n + 7).Cells("colDebit").Value = fetchPurchase()
        sumdr = sumdr + fetchPurchase()
        dgv.Rows(n + 8).Cells("colParticulers").Value = "Purchase Return"
        dgv.Rows(n + 8).Cells("colCredit").Value = fetchPurchasereturn()
        sumcr = sumcr + fetchPurchasereturn()
        dgv.Rows(n + 9).Cells("colParticulers").Value = "Freight on Purchase"
        dgv.Rows(n + 9).Cells("colDebit").Value = fetchPurchaseFreight()
        sumdr = sumdr + fetchPurchaseFreight()
        dgv.Rows(n + 10).Cells("colParticulers").Value = "Sales"
        dgv.Rows(n + 10).Cells("colCredit").Value = fetchsales()
        sumcr = sumcr + fetchsales()
        dgv.Rows(n + 11).Cells("colParticulers").Value = "Dicount"
        dgv.Rows(n + 11).Cells("colDebit").Value = fetchsalesDisc()
        sumdr = sumdr + fetchsalesDisc()
        dgv.Rows(n + 12).Cells("colParticulers").Value = "Discount Received"
        dgv.Rows(n + 12).Cells("colCredit").Value = fetchPurchaseDisc()
        sumcr = sumcr + fetchPurchaseDisc()
        dgv.Rows(n + 13).Cells("colParticulers").Value = "Freight on Sales"
        dgv.Rows(n + 13).Cells("colCredit").Value = fetchSalesFreight()
        sumcr = sumcr + fetchSalesFreight()
        dgv.Rows(n + 14).Cells("colParticulers").Value = "Sales Return"
        dgv.Rows(n + 14).Cells("colDebit").Value = fetchsalesreturn()
        sumdr = sumdr + fetchsalesreturn()
        dgv.Rows(n + 15).Cells("colParticulers").Value = "Duties & Tax"
        ' The tax row is sales tax minus purchase tax and always sits in colCredit. For example,
        ' 1200 collected and 1500 paid shows -300 as a credit and lowers sumcr by 300. The
        ' detailed view instead moves a negative difference to debit.
        dgv.Rows(n + 15).Cells("colCredit").Value = fetchsalestax() - fetchPurchasetax()
        sumcr = sumcr + (fetchsalestax() - fetchPurchasetax())
        dgv.Rows(n + 16).Cells("colParticulers").Value = "AMC Received"
        dgv.Rows(n + 16).Cells("colCredit").Value = fetchAmc()
        sumcr = sumcr + fetchAmc()
        dgv.Rows(n + 17).Cells("colParticulers").Value = "Stamp Charge Collected"
        dgv.Rows(n + 17).Cells("colCredit").Value = fetchStampingCollected()
        sumcr = sumcr + fetchStampingCollected()
        dgv.Rows(n + 18).Cells("colParticulers").Value = "Service Charge Received"
        dgv.Rows(n + 18).Cells("colCredit").Value = fetchServiceCharge()
        sumcr = sumcr + fetchServiceCharge()

        ' Row n+19 gets no value and stays blank between the service-charge row and this one.
        dgv.Rows(n + 20).Cells("colParticulers").Value = "Stamp Fee Given"
        dgv.Rows(n + 20).Cells("colDebit").Value = fetchStamping()
        sumdr = sumdr + fetchStamping()
        ' Rows.Add here and before Other Income appends one more grid row each. The indices n+21
        ' and n+22 were already created by Rows.Add(23), so these additions extend the grid past
        ' the fixed block.
        dgv.Rows.Add()

        ' Other Expenses is written to colCredit and adds to sumcr, and Other Income below goes to
        ' colDebit and sumdr.
        dgv.Rows(n + 21).Cells("colParticulers").Value = "Other Expenses"
        dgv.Rows(n + 21).Cells("colCredit").Value = fetchIndirectExpense()
        sumcr = sumcr + fetchIndirectExpense()

        dgv.Rows.Add()
        dgv.Rows(n + 22).Cells("colParticulers").Value = "Other Income"
        dgv.Rows(n + 22).Cells("colDebit").Value = fetchIndirectIncome()
        sumdr = sumdr + fetchIndirectIncome()


        table = New DataTable
        table2 = New DataTable
        table3 = New DataTable

        ' The three grouped tables are loaded after the fixed rows so their rows follow them. Each
        ' table has the group name in column 0 and the summed amount in column 1.
        table = fetchreceipt()
        table2 = fetchpayment()
        table3 = fetchpaymentself()
        Dim i1, j1, i3, j3, k3, k2 As Integer
            ' One credit row per station. The amount is the grouped paid sum plus the station's
            ' extra amounts from fetchreceiptBankamt, which runs two more queries for each row. j1
            ' is the placeholder index, so each row is written where Rows.Add just inserted it.
            For i1 = 0 To table.Rows.Count - 1
                j1 = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(j1).Cells("colParticulers").Value = table.Rows(i1)(0)
                dgv.Rows(j1).Cells("colCredit").Value = table.Rows(i1)(1) + fetchreceiptBankamt(table.Rows(i1)(0))
                sumcr = sumcr + table.Rows(i1)(1) + fetchreceiptBankamt(table.Rows(i1)(0))
            Next
            ' One debit row per withdrawal purpose, adding fetchpaymentBankAmt's two cheque and
            ' bank sums for that purpose to the grouped amount.
            For j1 = 0 To table2.Rows.Count - 1
                k2 = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(k2).Cells("colParticulers").Value = table2.Rows(j1)(0)
                dgv.Rows(k2).Cells("colDebit").Value = table2.Rows(j1)(1) + fetchpaymentBankAmt(table2.Rows(j1)(0))
                sumdr = sumdr + table2.Rows(j1)(1) + fetchpaymentBankAmt(table2.Rows(j1)(0))
            Next
            ' Self-mode withdrawals are listed again as credits, with a fixed text prefix before
            ' the purpose, so a purpose appears once as a debit above and once as a credit here.
            For i3 = 0 To table3.Rows.Count - 1
                j3 = dgv.NewRowIndex
                dgv.Rows.Add()
            dgv.Rows(j3).Cells("colParticulers").Value = "payment received from bank by self for-" & table3.Rows(i3)(0)
                dgv.Rows(j3).Cells("colCredit").Value = table3.Rows(i3)(1) + fetchpaymentselfBankAmt(table3.Rows(i3)(0))
                sumcr = sumcr + table3.Rows(i3)(1) + fetchpaymentselfBankAmt(table3.Rows(i3)(0))
            Next
        ' The footer takes four rows: k3 stays blank, k3+1 holds underline text, k3+2 the two
        ' column totals, and k3+3 a double rule. The totals row is what a balanced report would
        ' show as equal debit and credit.
        k3 = dgv.NewRowIndex
        dgv.Rows.Add(4)
        dgv.Rows(k3 + 1).Cells("colDebit").Value = "___________"
        dgv.Rows(k3 + 1).Cells("colCredit").Value = "___________"
        dgv.Rows(k3 + 2).Cells("colDebit").Value = sumdr
        dgv.Rows(k3 + 2).Cells("colCredit").Value = sumcr
        dgv.Rows(k3 + 3).Cells("colDebit").Value = "============="
        dgv.Rows(k3 + 3).Cells("colCredit").Value = "============="
    End Sub
    ''' <summary>
    ''' Net cash movement in the period: total cashinc minus total cashexp over rows with status=0,
    ''' excluding rows whose payid is 'cashinhand'. If the result is NULL, which happens when either
    ''' SUM finds no values, no Return runs and the Function yields its default of 0.
    ''' </summary>
    Function getcashinhand() As Double
        Dim table As New DataTable
        Dim adp As SqlDataAdapter
        ' The @from and @to values are the pickers' displayed text, which is converted to DateTime
        ' when the query runs; BETWEEN includes both ends.
        adp = New SqlDataAdapter("select sum(cashinc)-sum(cashexp) from cashtransactionhistory where status=0 and cashdate between @from and @to and payid<>'cashinhand'", con.dupcon)
        adp.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        adp.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Text
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        adp.Fill(table)
        con.dupcon.Close()
        If table.Rows.Count > 0 Then
            If Not IsDBNull(table.Rows(0)(0)) Then
                Return table.Rows(0)(0)
            End If
        End If
    End Function

    ''' <summary>
    ''' Net bank movement: SUM(invest) minus SUM(withdraw) for status 0 in the period, skipping rows
    ''' whose particular is 'Initial current Balance'. That initial figure is shown separately
    ''' through fetchIniBankBal. A NULL or missing row returns 0 because the Function ends without a
    ''' Return.
    ''' </summary>
    Function getbankbalance() As Double
        Dim table As New DataTable
        Dim adp As SqlDataAdapter
        adp = New SqlDataAdapter("SELECT SUM(invest) - SUM(withdraw) as a  FROM  TRANSCATIONHISTORY  WHERE(status = 0) AND (transdate BETWEEN @from and @to) and particular<>'Initial current Balance'", (con.dupcon))
        adp.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        adp.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Text
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        adp.Fill(table)
        con.dupcon.Close()
        If table.Rows.Count > 0 Then
            If Not IsDBNull(table.Rows(0)(0)) Then
                Return table.Rows(0)(0)
            End If
        End If

    End Function

    ''' <summary>
    ''' Creditor balance for typ=0 purchase accounts, from three queries combined as initCash + paid
    ''' - camt. initCash sums actualamt for sstatus=1 and status=0 rows with no date limit. paid
    ''' sums actualamt for sstatus=0 rows paid in the period. camt sums paidamt and camt for all
    ''' rows paid in the period. For example, 10000 + 4000 - 3000 = 11000, shown by bntSearch_Click
    ''' as a credit after adding purchase cheques.
    ''' </summary>
    Function fetchSunCreditors() As Double
        Dim initCash, camt, paid As Double
        Dim cmd As New SqlCommand("Select sum(actualamt) from purchaseaccounts where  status=0 and sstatus=1 and typ=0", con.dupcon)
        Dim cmd1, cmd2 As SqlCommand
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                initCash = dr(0)
            End If
        End While
        dr.Close()
        ' Here @to gets the picker's DateTime value including its time of day, while @from gets
        ' the picker's text.
        cmd1 = New SqlCommand("Select (sum(actualamt)) from purchaseaccounts where   sstatus=0 and paydate between @from and @to and typ=0 ", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        cmd1.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Value
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader
        dr1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dr1.Read
            If Not IsDBNull(dr1(0)) Then
                paid = dr1(0)
            End If
        End While
        dr1.Close()

        ' SUM(paidamt)+SUM(camt) is NULL whenever either column has no values in the range, and
        ' the IsDBNull check then leaves camt at 0, so nothing is subtracted.
        cmd2 = New SqlCommand("Select (sum(paidamt)+sum(camt)) from purchaseaccounts where   paydate between @from and @to and typ=0 ", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        cmd2.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Value
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr2 As SqlDataReader
        dr2 = cmd2.ExecuteReader
        con.dupcon.Close()
        While dr2.Read
            If Not IsDBNull(dr2(0)) Then
                camt = dr2(0)
            End If
        End While
        dr2.Close()
        Return initCash + paid - camt
    End Function
    ''' <summary>
    ''' Balance for typ=1 purchase accounts. It keeps initCash + paid - camt as for creditors, but
    ''' camt only counts payments whose distributer matches a sundry_details name of type
    ''' 'Pmt_Creditor'. Payments recorded on salesaccounts for those same parties are then added
    ''' back as paidself. For example, 2000 + 500 - 800 + 300 = 2000.
    ''' </summary>
    Function fetchIndirectExpense() As Double
        Dim initCash, camt, paid, paidself As Double
        Dim cmd As New SqlCommand("Select sum(actualamt) from purchaseaccounts where  status=0 and sstatus=1 and typ=1", con.dupcon)
        Dim cmd1, cmd2, cmd3 As SqlCommand
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                initCash = dr(0)
            End If
        End While
        dr.Close()
        cmd1 = New SqlCommand("Select (sum(actualamt)) from purchaseaccounts where   sstatus=0 and paydate between @from and @to and typ=1 ", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        cmd1.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Value
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader
        dr1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dr1.Read
            If Not IsDBNull(dr1(0)) Then
                paid = dr1(0)
            End If
        End While
        dr1.Close()




        ' The inner join drops purchase rows whose distributer has no 'Pmt_Creditor' entry. If a
        ' name appears more than once with that type, each matching row is counted once per entry.
        cmd2 = New SqlCommand("Select (sum(paidamt)+sum(camt)) from purchaseaccounts inner join sundry_details d on d.name=distributer where   paydate between @from and @to and typ=1 and d.type='Pmt_Creditor' ", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime, 12).Value = dtpFromdate.Text
        cmd2.Parameters.Add("@to", SqlDbType.DateTime, 12).Value = dtpTodate.Value
        Dim dr2 As SqlDataReader
        dr2 = cmd2.ExecuteReader

        While dr2.Read
            If Not IsDBNull(dr2(0)) Then
                camt = dr2(0)
            End If
        End While
        dr2.Close()
        ' This query's @to is the to-date value plus one day, so it reaches one day further than
        ' the purchase-side queries above.
        cmd3 = New SqlCommand("Select (sum(paidamt)+sum(camt)) from salesaccounts inner join sundry_details d on d.name=distributer where  paydate between @from and @to and typ=1 and d.type='Pmt_Creditor' ", con.dupcon)
        cmd3.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd3.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        Dim dr3 As SqlDataReader
        dr3 = cmd3.ExecuteReader
        While dr3.Read
            If Not IsDBNull(dr3(0)) Then
                paidself = dr3(0)
            End If
        End While
        dr3.Close()
        Return initCash + paid - camt + paidself

    End Function
    ''' <summary>
    ''' Debtor balance for typ=0 sales accounts: salescash (sstatus=1, status=0, no date limit) plus
    ''' salespaid (sstatus=0 actualamt in the period) minus stndCb (paidamt plus camt in the
    ''' period). For example, 6000 + 3000 - 4000 = 5000, a debit in the summary once sales cheques
    ''' are added.
    ''' </summary>
    Function fetchSunDebtors() As Double
        Dim salescash, salespaid, stndCb As Double
        Dim cmd As New SqlCommand("Select sum(Actualamt) from salesaccounts where status=0 and sstatus=1 and typ=0", con.dupcon)
        Dim cmd1, cmd2 As SqlCommand
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                salescash = dr(0)
            End If
        End While
        dr.Close()
        cmd1 = New SqlCommand("Select sum(Actualamt) from salesaccounts where  sstatus=0 and paydate between @from and @to and typ=0 ", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        ' AddDays(1) widens the upper bound by a whole day from the picker's value. For example, a
        ' to date of 31 March 10:00 becomes 1 April 10:00, so rows stamped before that time on 1
        ' April are included.
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader
        dr1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dr1.Read
            If Not IsDBNull(dr1(0)) Then
                salespaid = dr1(0)
            End If
        End While
        cmd2 = New SqlCommand("Select (sum(paidamt)+sum(camt)) from salesaccounts where  paydate between @from and @to and typ=0 ", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr2 As SqlDataReader
        dr2 = cmd2.ExecuteReader
        con.dupcon.Close()
        While dr2.Read
            If Not IsDBNull(dr2(0)) Then
                stndCb = dr2(0)
            End If
        End While
        dr2.Close()
        Return salescash + salespaid - stndCb

    End Function
    ''' <summary>
    ''' Income-side counterpart of fetchIndirectExpense for typ=1 sales accounts. It computes
    ''' salescash + salespaid - rctSelf + PmtSelf. rctSelf counts sales payments from 'Rct_Debtor'
    ''' parties, and PmtSelf counts purchase-side payments by those same parties. For example, 1000
    ''' + 2000 - 500 + 200 = 2700.
    ''' </summary>
    Function fetchIndirectIncome() As Double
        Dim salescash, salespaid, PmtSelf, rctSelf As Double
        Dim cmd As New SqlCommand("Select sum(Actualamt) from salesaccounts where status=0 and sstatus=1 and typ=1", con.dupcon)
        Dim cmd1, cmd2, cmd3 As SqlCommand
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                salescash = dr(0)
            End If
        End While
        dr.Close()
        cmd1 = New SqlCommand("Select sum(Actualamt) from salesaccounts  where  sstatus=0 and paydate between @from and @to and typ=1  ", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr1 As SqlDataReader
        dr1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dr1.Read
            If Not IsDBNull(dr1(0)) Then
                salespaid = dr1(0)
            End If
        End While
        ' Only sales rows whose distributer matches a sundry_details name of type 'Rct_Debtor' are
        ' summed here.
        cmd2 = New SqlCommand("Select (sum(paidamt)+sum(camt)) from salesaccounts inner join sundry_details d on d.name=distributer where  paydate between @from and @to and typ=1 and d.type='Rct_Debtor' ", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        Dim dr2 As SqlDataReader
        dr2 = cmd2.ExecuteReader

        While dr2.Read
            If Not IsDBNull(dr2(0)) Then
                rctSelf = dr2(0)
            End If
        End While
        dr2.Close()
        cmd3 = New SqlCommand("Select (sum(paidamt)+sum(camt)) from purchaseaccounts inner join sundry_details d on d.name=distributer where  paydate between @from and @to and typ=1 and d.type='Rct_Debtor' ", con.dupcon)
        cmd3.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd3.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr3 As SqlDataReader
        dr3 = cmd3.ExecuteReader
        con.dupcon.Close()
        While dr3.Read
            If Not IsDBNull(dr3(0)) Then
                PmtSelf = dr3(0)
            End If
        End While
        dr2.Close()
        Return salescash + salespaid - rctSelf + PmtSelf

    End Function
    ''' <summary>
    ''' Sales net of tax, summed from three sources: machine sales (netamt minus taxamt), spares
    ''' sales tamt for status 0, and dcqueuemaster Grtotal minus taxamt. The machine and
    ''' dcqueuemaster queries have no status filter, so rows with status 1, which fetchsalesreturn
    ''' totals separately, are also included here.
    ''' </summary>
    Function fetchsales() As Double
        ' netamt-taxamt is computed per row, and SUM skips rows where either column is NULL, so
        ' such rows add nothing to matot.
        Dim cmd As New SqlCommand("Select sum(netamt-taxamt) from machine_sale_master where saledate between @from and @to ", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text
        Dim matot As Double
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                matot = dr(0)
            End If
        End While
        dr.Close()


        Dim cmd1, cmd21, cmd2 As SqlCommand
        Dim spamt, amt, dpg, dfg As Double
        cmd1 = New SqlCommand("Select sum(tamt) from spares_sales_master where pdate between @from and @to and status=0", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr11 As SqlDataReader
        dr11 = cmd1.ExecuteReader

        While dr11.Read
            If Not IsDBNull(dr11(0)) Then
                spamt = dr11(0)
            End If
        End While
        dr11.Close()
        cmd21 = New SqlCommand("Select sum(discount) from spares_sales_master where pdate between @from and @to and status=0", con.dupcon)
        cmd21.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd21.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr211 As SqlDataReader
        dr211 = cmd21.ExecuteReader
        con.dupcon.Close()
        While dr211.Read
            If Not IsDBNull(dr211(0)) Then
                dpg = dr211(0)
            End If
        End While
        dr211.Close()

        cmd2 = New SqlCommand("SELECT  SUM(Grtotal-taxamt) FROM dcqueuemaster  WHERE  (salesDate BETWEEN @from  AND @to )", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr22 As SqlDataReader
        dr22 = cmd2.ExecuteReader
        con.dupcon.Close()
        While dr22.Read
            If Not IsDBNull(dr22(0)) Then
                dfg = dr22(0)
            End If
        End While
        dr22.Close()

        ' The result is machine + spares + dcqueuemaster, for example 50000 + 8000 + 2000 = 60000,
        ' placed in the Sales credit row.
        amt = matot + spamt + dfg
        Return amt

    End Function
    ''' <summary>
    ''' Same three sources as fetchsales but restricted to status=1. The machine and dcqueuemaster
    ''' parts subtract tax per row, while the spares part takes tamt as stored.
    ''' </summary>
    Function fetchsalesreturn() As Double
        Dim cmd As New SqlCommand("Select sum(netamt-taxamt) from machine_sale_master where status=1 and saledate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim matot As Double

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                matot = dr(0)
            End If
        End While
        dr.Close()

        Dim cmd1, cmd21 As SqlCommand
        Dim spamt, amt, dfg As Double
        cmd1 = New SqlCommand("Select sum(tamt) from spares_sales_master where status=1 and pdate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr11 As SqlDataReader
        dr11 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dr11.Read
            If Not IsDBNull(dr11(0)) Then
                spamt = dr11(0)
            End If
        End While
        dr11.Close()
        cmd21 = New SqlCommand("SELECT  SUM(Grtotal-taxamt) FROM dcqueuemaster  WHERE (Status = 1) AND (salesDate BETWEEN @from  AND @to ) ", con.dupcon)
        cmd21.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd21.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr22 As SqlDataReader
        dr22 = cmd21.ExecuteReader
        con.dupcon.Close()
        While dr22.Read
            If Not IsDBNull(dr22(0)) Then
                dfg = dr22(0)
            End If
        End While
        dr22.Close()
        amt = matot + spamt + dfg

        Return amt

    End Function
    ''' <summary>
    ''' Purchases in the period from the machine and spares purchase tables, summing tamt with no
    ''' status filter. Both are plain sums, so either table being empty contributes 0.
    ''' </summary>
    Function fetchPurchase() As Double
        Dim cmd As New SqlCommand("Select sum(tamt) from MECHINE_PURCHASE_MASTER where pdate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim matot As Double

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                matot = dr(0)
            End If
        End While
        dr.Close()

        Dim cmd1 As SqlCommand
        Dim spamt, amt As Double
        cmd1 = New SqlCommand("Select sum(tamt) from spares_purchase_master where pdate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr11 As SqlDataReader
        dr11 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dr11.Read
            If Not IsDBNull(dr11(0)) Then
                spamt = dr11(0)
            End If
        End While
        dr11.Close()

        amt = matot + spamt

        Return amt

    End Function
    ''' <summary>
    ''' Purchase total limited to status=1 rows in both purchase tables, shown as a credit under
    ''' Purchase Return.
    ''' </summary>
    Function fetchPurchasereturn() As Double
        Dim cmd As New SqlCommand("Select sum(tamt) from MECHINE_PURCHASE_MASTER where  status=1 and pdate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim

        Dim matot As Double

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                matot = dr(0)
            End If
        End While
        dr.Close()


        Dim cmd1 As SqlCommand
        Dim spamt, amt As Double
        cmd1 = New SqlCommand("Select sum(tamt) from spares_purchase_master where pdate between @from and @to and status=1", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr11 As SqlDataReader
        dr11 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dr11.Read
            If Not IsDBNull(dr11(0)) Then
                spamt = dr11(0)
            End If
        End While
        dr11.Close()

        amt = matot + spamt

        Return amt

    End Function

    ''' <summary>
    ''' The financial year's first row supplies the label text (column 0, a slash, then column 1)
    ''' and the from date. An empty table makes Rows(0) throw IndexOutOfRangeException, which is
    ''' caught to show a prompt.
    ''' </summary>
    Private Sub TrialBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fyear As New DataTable
        fyear = fc.fetch_fina_year()
        Try
            txtfyear.Text = fyear.Rows(0)(0) & "/" & fyear.Rows(0)(1)
            dtpFromdate.Value = fyear.Rows(0)(0)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try
        ' The summary runs whether or not the financial year was found. With no year row the from
        ' picker keeps whatever value it had.
        bntSearch_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Opening figure with no date filter: cash amount plus summed bank iamt plus opening sales
    ''' balances (sstatus=1, status=0) minus opening purchase balances. For example, 2000 + 50000 +
    ''' 8000 - 12000 = 48000, which bntSearch_Click shows as a credit.
    ''' </summary>
    Function fetchopeningbalance() As Double
        Dim amt, camt, bcamt, pdamt, sdamt As Double
        Dim cmd As New SqlCommand("Select sum(actualamt) from purchaseAccounts where sstatus=1 and status=0", con.dupcon)
        Dim cmd1, cmd2, cmd3 As SqlCommand
        Dim dr, dr1, dr2, dr3 As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                pdamt = dr(0)
            End If
        End While
        cmd1 = New SqlCommand("Select sum(actualamt) from salesAccounts where sstatus=1 and status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr1 = cmd1.ExecuteReader
        While dr1.Read
            If Not IsDBNull(dr1(0)) Then
                sdamt = dr1(0)
            End If
        End While
        ' This query is not aggregated, so the loop keeps the amount from whichever row is read
        ' last when more than one cash row has status 0.
        cmd2 = New SqlCommand("select amount from cash where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr2 = cmd2.ExecuteReader
        While dr2.Read
            If Not IsDBNull(dr2(0)) Then
                camt = dr2(0)
            End If
        End While
        cmd3 = New SqlCommand("select sum(iamt) from bankcreation where status=0", con.dupcon)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr3 = cmd3.ExecuteReader
        While dr3.Read
            If Not IsDBNull(dr3(0)) Then
                bcamt = dr3(0)
            End If
        End While
        amt = camt + bcamt + sdamt - pdamt
        Return amt
    End Function
    ''' <summary>
    ''' Withdrawals in the period grouped by purpose, returning the purpose and SUM(amount) per
    ''' group. Rows with a NULL purpose form one group of their own.
    ''' </summary>
    Function fetchpayment() As DataTable
        Dim adp As SqlDataAdapter
        Dim table As DataTable
        Dim amt As Double = 0
        table = New DataTable
        adp = New SqlDataAdapter("Select purpose,sum(amount)  from withdraw where   status=0 and wdate between @from and @to group by purpose ", con.dupcon)
        adp.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        adp.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        adp.Fill(table)
        con.dupcon.Close()
        Return table
    End Function
    ''' <summary>
    ''' Extra cheque and bank amounts for one purpose among Self-mode withdrawals. It adds two sums
    ''' of chamt: bank-state entries not yet marked as cheques (bankstate=1, checkstate=0), and
    ''' cheques with chequestatus=1. When neither sum has values the result is 0.
    ''' </summary>
    Function fetchpaymentselfBankAmt(ByVal purpose As String) As Double
        Dim adp As SqlDataAdapter
        Dim dr, dr1 As SqlDataReader
        Dim amt, amt1 As Double
        adp = New SqlDataAdapter("Select sum(chamt)  from withdraw where   status=0 and wdate between @from and @to and purpose=@purpose and bankstate=1 and checkstate=0 and paymode='Self'", con.dupcon)
        adp.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 250).Value = purpose
        adp.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim()
        adp.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim()
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If


        dr = adp.SelectCommand.ExecuteReader
        Dim adp1 As SqlDataAdapter
        adp1 = New SqlDataAdapter("Select sum(chamt)  from withdraw where   status=0 and wdate between @from and @to and purpose=@purpose and checkstate=1 and chequestatus=1 and paymode='Self'", con.dupcon)
        adp1.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 250).Value = purpose
        adp1.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        adp1.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr1 = adp1.SelectCommand.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                amt = dr(0)
            End If
        End While

        While dr1.Read
            If Not IsDBNull(dr1(0)) Then
                amt1 = dr1(0)
            End If
        End While
        Return amt + amt1
    End Function
    ''' <summary>
    ''' Same grouping as fetchpayment but only for paymode 'Self'. bntSearch_Click lists these
    ''' groups again as credits.
    ''' </summary>
    Function fetchpaymentself() As DataTable
        Dim adp As SqlDataAdapter
        Dim table As DataTable
        Dim amt As Double = 0
        table = New DataTable
        adp = New SqlDataAdapter("Select purpose,sum(amount)  from withdraw where   status=0 and paymode='Self'  and wdate between @from and @to group by purpose ", con.dupcon)
        adp.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        adp.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        adp.Fill(table)
        con.dupcon.Close()
        Return table
    End Function
    ''' <summary>
    ''' Non-Self counterpart of fetchpaymentselfBankAmt, with no paymode filter. For a purpose with
    ''' 1500 in the first sum and 700 in the second it returns 2200, added to that purpose's debit
    ''' row.
    ''' </summary>
    Function fetchpaymentBankAmt(ByVal purpose As String) As Double
        Dim adp As SqlDataAdapter
        Dim dr, dr1 As SqlDataReader
        Dim amt, amt1 As Double
        adp = New SqlDataAdapter("Select sum(chamt)  from withdraw where   status=0 and wdate between @from and @to and purpose=@purpose and bankstate=1  and checkstate=0", con.dupcon)
        adp.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 250).Value = purpose
        adp.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim()
        adp.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim()
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If


        dr = adp.SelectCommand.ExecuteReader


        Dim adp1 As SqlDataAdapter
        adp1 = New SqlDataAdapter("Select sum(chamt)  from withdraw where   status=0 and wdate between @from and @to and purpose=@purpose and checkstate=1 and chequestatus=1 ", con.dupcon)
        adp1.SelectCommand.Parameters.Add("@purpose", SqlDbType.VarChar, 250).Value = purpose
        adp1.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim()
        adp1.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr1 = adp1.SelectCommand.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                amt = dr(0)
            End If
        End While

        While dr1.Read
            If Not IsDBNull(dr1(0)) Then
                amt1 = dr1(0)
            End If
        End While
        Return amt + amt1
    End Function
    Function fetchreceipt() As DataTable
        Dim adp As SqlDataAdapter
        Dim table As New DataTable
        adp = New SqlDataAdapter("Select stationname,sum(paidamt) from payment where  status=0 and pdate between @from and @to group by stationname", con.dupcon)
        adp.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        adp.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        adp.Fill(table)
        con.dupcon.Close()
        Return table
    End Function
    ''' <summary>
    ''' Despite its name, the purpose argument is matched against stationname. The result is camt
    ''' summed for cashstate=1 rows plus camt for cleared cheques (Checkstate=1, chequestatus=1),
    ''' each treated as 0 when NULL.
    ''' </summary>
    Function fetchreceiptBankamt(ByVal purpose As String) As Double
        Dim dr, dr1 As SqlDataReader
        Dim adp As SqlDataAdapter
        Dim amt, amt1 As Double
        adp = New SqlDataAdapter("Select sum(camt) from payment where  status=0 and pdate between @from and @to and stationname=@stationname and cashstate=1", con.dupcon)
        adp.SelectCommand.Parameters.Add("@stationname", SqlDbType.VarChar, 200).Value = purpose
        adp.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 20).Value = dtpFromdate.Text.Trim
        adp.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 20).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = adp.SelectCommand.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                amt = dr(0)
            End If
        End While

        dr.Close()
        Dim adp1 As SqlDataAdapter
        adp1 = New SqlDataAdapter("Select sum(camt) from payment where  status=0 and pdate between @from and @to and stationname=@stationname and Checkstate=1 and chequestatus=1", con.dupcon)
        adp1.SelectCommand.Parameters.Add("@stationname", SqlDbType.VarChar, 200).Value = purpose
        adp1.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 20).Value = dtpFromdate.Text.Trim()
        adp1.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 20).Value = dtpTodate.Value.AddDays(1)
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr1 = adp1.SelectCommand.ExecuteReader
        con.dupcon.Close()
        While dr1.Read
            If Not IsDBNull(dr1(0)) Then
                amt1 = dr1(0)
            End If
        End While
        dr1.Close()
        Return amt + amt1
    End Function
    ''' <summary>
    ''' Initial cash from the cash table. Like the query in fetchopeningbalance, it is not summed,
    ''' so the loop keeps the last status 0 row read and returns 0 if there is none.
    ''' </summary>
    Function fetchIniCash() As Double
        Dim amt As Double = 0
        Dim cmd As New SqlCommand("select amount from cash where status=0", con.dupcon)
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        con.dupcon.Close()
        dr = cmd.ExecuteReader
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                amt = dr(0)
            End If
        End While
        dr.Close()
        Return amt
    End Function
    ''' <summary>
    ''' Initial bank balance summed over all status 0 bankcreation rows, regardless of date. It is
    ''' shown as the Bank debit row and, in the detailed view, is subtracted from getbankbalance.
    ''' </summary>
    Function fetchIniBankBal() As Double
        Dim amt As Double = 0
        Dim cmd As New SqlCommand("select sum(iamt) from bankcreation where status=0", con.dupcon)
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                amt = dr(0)
            End If
        End While
        dr.Close()
        Return amt
    End Function
    ''' <summary>
    ''' Tax collected on sales in the period, from status 0 rows: machine sales taxAmt plus spares
    ''' nettaxamt plus dcqueuemaster taxamt. It is used against fetchPurchasetax in both views.
    ''' </summary>
    Function fetchsalestax() As Double
        Dim salesinbtax, salesinstax, salesindctax, total As Double
        Dim cmd As New SqlCommand("Select sum(taxAmt) from machine_sale_master where status=0 and saledate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim dr, dr1, dr2 As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        dr = cmd.ExecuteReader
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                salesinbtax = dr(0)
            End If
        End While

        Dim cmd1 As SqlCommand
        cmd1 = New SqlCommand("Select sum(nettaxamt) from spares_sales_master where status=0 and pdate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dr1.Read
            If Not IsDBNull(dr1(0)) Then
                salesinstax = dr1(0)
            End If
        End While

        Dim cmd2 As SqlCommand
            cmd2 = New SqlCommand("SELECT  SUM(taxamt) FROM dcqueuemaster  WHERE (Status = 0) AND (salesDate BETWEEN @from  AND @to )", con.dupcon)
            cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
            cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            dr2 = cmd2.ExecuteReader
            con.dupcon.Close()
            While dr2.Read
                If Not IsDBNull(dr2(0)) Then
                    salesindctax = dr2(0)
                End If
            End While
            dr2.Close()
        total = salesinbtax + salesinstax + salesindctax
            Return total
    End Function
    ''' <summary>
    ''' AMC income counts contracts by their fromdate, so a contract whose start date falls in the
    ''' range is included in full for status 0.
    ''' </summary>
    Function fetchAmc() As Double
        Dim amt As Double = 0
        Dim cmd As New SqlCommand("SELECT   Sum(amcamount) FROM AMC_DETAILS  WHERE  (status = 0) And (fromdate between @from and @to)", con.dupcon)
        Dim dr As SqlDataReader
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        con.dupcon.Close()
        dr = cmd.ExecuteReader
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                amt = dr(0)
            End If
        End While
        dr.Close()
        Return amt
    End Function
    ''' <summary>
    ''' Collection amounts on status 0 stamping requests dated in the range, shown as a credit.
    ''' </summary>
    Function fetchStampingCollected() As Double
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim totamt As Double = 0
        cmd = New SqlCommand("SELECT   Sum(collectionamt) FROM  stampingrequest WHERE (status = 0)And reqdate  between @from And @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                totamt = dr(0)
            End If
        End While
        dr.Close()
        Return totamt
    End Function
    ''' <summary>
    ''' Totals from stampingrequestMaster rather than stampingrequest, giving the debit Stamp Fee
    ''' Given row that pairs with the collected amount.
    ''' </summary>
    Function fetchStamping() As Double
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim totamt As Double = 0
        cmd = New SqlCommand("SELECT   Sum(totalamt) FROM  stampingrequestMaster WHERE (status = 0)And reqdate  between @from And @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader

        While dr.Read
            If Not IsDBNull(dr(0)) Then
                totamt = dr(0)
            End If
        End While
        Return totamt
    End Function
    ''' <summary>
    ''' Service totals for status 0 services in the range, shown as Service Charge Received.
    ''' </summary>
    Function fetchServiceCharge() As Double
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim totamt As Double = 0
        cmd = New SqlCommand("SELECT Sum(TotAmt) FROM SERVICE_DETAILS  WHERE  (status = 0) AND (ServiceDate BETWEEN @from AND @to)", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                totamt = dr(0)
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return totamt
    End Function
    ''' <summary>
    ''' Tax paid on purchases: nettaxamt from the machine and spares purchase tables, status 0 and
    ''' in range. For example, 900 + 600 = 1500.
    ''' </summary>
    Function fetchPurchasetax() As Double
        Dim purinbtax, purinstax As Double
        Dim cmd As New SqlCommand("Select sum(nettaxamt) from MECHINE_PURCHASE_MASTER where  status=0 and pdate between @from and @to ", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim

        Dim dr, dr1 As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                purinbtax = dr(0)
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Dim cmd1 As SqlCommand
        cmd1 = New SqlCommand("Select sum(nettaxamt) from spares_purchase_master where  status=0 and pdate between @from and @to ", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr1 = cmd1.ExecuteReader
        While dr1.Read
            If Not IsDBNull(dr1(0)) Then
                purinstax = dr1(0)
            End If
        End While
        dr1.Close()
        con.dupcon.Close()
        Dim total As Double
        total = purinbtax + purinstax
        Return total
    End Function
    ''' <summary>
    ''' Uncleared sales-side cheques. It sums amounts on bank_detailsnew rows with Type=0, a
    ''' positive amount, checkstate=1, chequestatus=0, cancelstate=0 and state 'false' in the
    ''' period. This is added to the debtor balance.
    ''' </summary>
    Function fetchsalesCheck() As Double
        Dim checkamt As Double = 0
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
        dr.Close()
        con.dupcon.Close()
        Return checkamt
    End Function
    ''' <summary>
    ''' Purchase-side cheques, with the same filters as fetchsalesCheck except Type=1 and no state
    ''' condition. This is added to the creditor balance.
    ''' </summary>
    Function fetchPurchaseCheck() As Double
        Dim checkamt As Double = 0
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
                checkamt = dr(0)
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return checkamt
    End Function
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintPriview.lblprint.Text = 2
        PrintPriview.Show()
    End Sub

    ''' <summary>
    ''' Copies the grid into a three-column table of text columns in the order particulers, Credit,
    ''' Debit. Blank cells come across as empty values.
    ''' </summary>
    Function trialBalanceprint() As DataTable
        Dim table As New DataTable
        table.Columns.Add("particulers")
        table.Columns.Add("Credit")
        table.Columns.Add("Debit")
        Dim i As Integer
        ' The loop stops at Count - 2 so the last grid row, the new-row placeholder, is left out.
        ' Table row i always matches grid row i because one table row is added per pass.
        For i = 0 To dgv.Rows.Count - 2
            table.Rows.Add()
            table.Rows(i)("particulers") = dgv.Rows(i).Cells("colParticulers").Value
            table.Rows(i)("Credit") = dgv.Rows(i).Cells("colCredit").Value
            table.Rows(i)("Debit") = dgv.Rows(i).Cells("colDebit").Value


        Next
        Return table

    End Function

    ''' <summary>
    ''' The page image is a bitmap the size of dgv. DrawToBitmap here is called on the form itself,
    ''' so the captured area is the form's top-left region of that size, drawn at the page origin.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim bm As New Bitmap(dgv.Width, dgv.Height)
        DrawToBitmap(bm, New Rectangle(0, 0, dgv.Width, dgv.Height))
        e.Graphics.DrawImage(bm, 0, 0)
    End Sub

    ''' <summary>
    ''' Opens a related report form by matching the clicked row's label, trimmed and upper-cased.
    ''' Each label is checked independently, and labels with no form do nothing.
    ''' </summary>
    Private Sub dgv_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellDoubleClick
        ' In Visual Basic, a Nothing cell value compared with an empty string counts as equal, so
        ' blank rows, including the unset row n+19, fall into this empty branch and the ToString
        ' calls below never see Nothing.
        If dgv.CurrentRow.Cells("colParticulers").Value = "" Then

        Else
            ' Both the initial Cash row and the Current Asset[Cash] row lead to the same cash
            ' report. Bank is handled the same way below.
            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "CASH" Or dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "CURRENT ASSET[CASH]" Then
                cashinhandreport.Show()
            End If
            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "BANK" Or dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "CURRENT ASSET[BANK]" Then
                bankbalreport.Show()
            End If
            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "OTHER PAYMENTS" Then
                paymentreport.Show()
            End If
            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "OTHER INCOME" Then
                ReceiptEntryReport.Show()
            End If
            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "VAT COLLECTED" Then
            End If
            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "VAT PAID" Then
            End If
            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "SALES" Then
            End If
            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "PURCHASE" Then
            End If
            If dgv.CurrentRow.Cells("colParticulers").Value.ToString.Trim.ToUpper = "SUNDRY CREDITOR OR PAYABLE" Then
                sundrydetailsOld.Show()
            End If
        End If

    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick

    End Sub
    ''' <summary>
    ''' Lists name and bal from sundry_details for one type with status 0. It is called with
    ''' "Creditor" and "Debtor" to fill the detail rows in btnDetailed_Click.
    ''' </summary>
    Function fetchSunCreditorsDetailed(ByVal type As String) As DataTable
        Dim initCash As Double = 0.0
        Dim adp As SqlDataAdapter
        Dim table As New DataTable
        adp = New SqlDataAdapter("Select name,bal from sundry_details where type=@type and status=0", con.dupcon)
        adp.SelectCommand.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        adp.Fill(table)
        Return table
    End Function

    ''' <summary>
    ''' Detailed variant of the summary. It starts with the same opening, bank and cash rows,
    ''' inserts one centered row per creditor and debtor under their headings, and then shifts the
    ''' later fixed rows down by tracking the row index in p and n. It adds Tax Collected and
    ''' separate VAT rows.
    ''' </summary>
    Private Sub btnDetailed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetailed.Click
        Dim opval, sumdr, sumcr As Double
        dgv.Rows.Clear()
        Dim table, table2 As DataTable
        Dim n As Integer
        opval = fetchopeningbalance()
        table = New DataTable
        table2 = New DataTable
        n = dgv.NewRowIndex
        ' Only 17 fixed rows are pre-added here. Each detail row below appends one more, so the
        ' later offsets still land on existing rows.
        dgv.Rows.Add(17)
        dgv.Rows(n).Cells("colParticulers").Value = "Opening Balance"
        If opval > 0 Then
            dgv.Rows(n).Cells("colCredit").Value = opval
            sumcr = sumcr + opval
        Else
            dgv.Rows(n).Cells("colDebit").Value = -opval
            sumdr = sumdr - opval
        End If
        dgv.Rows(n + 1).Cells("colParticulers").Value = "Bank"
        dgv.Rows(n + 1).Cells("colDebit").Value = fetchIniBankBal()
        sumdr = sumdr + fetchIniBankBal()
        dgv.Rows(n + 2).Cells("colParticulers").Value = "Cash"
        dgv.Rows(n + 2).Cells("colDebit").Value = fetchIniCash()
        sumdr = sumdr + fetchIniCash()
        dgv.Rows(n + 3).Cells("colParticulers").Value = "Current Asset[Bank]"
        ' Current Asset rows here show the net movement minus the initial balance. For example,
        ' 60000 bank movement minus 50000 initial gives a 10000 debit, and 40000 minus 50000 gives
        ' a 10000 credit.
        If getbankbalance() - fetchIniBankBal() > 0 Then
            dgv.Rows(n + 3).Cells("colDebit").Value = getbankbalance() - fetchIniBankBal()
            sumdr = sumdr + (getbankbalance() - fetchIniBankBal())
        Else
            dgv.Rows(n + 3).Cells("colCredit").Value = -(getbankbalance() - fetchIniBankBal())
            sumcr = sumcr - (getbankbalance() - fetchIniBankBal())
        End If
        dgv.Rows(n + 4).Cells("colParticulers").Value = "Current Asset[Cash]"
        If getcashinhand() - fetchIniCash() > 0 Then
            dgv.Rows(n + 4).Cells("colDebit").Value = getcashinhand() - fetchIniCash()
            sumdr = sumdr + (getcashinhand() - fetchIniCash())
        Else
            dgv.Rows(n + 4).Cells("colCredit").Value = -(getcashinhand() - fetchIniCash())
            sumcr = sumcr - (getcashinhand() - fetchIniCash())
        End If
        dgv.Rows(n + 5).Cells("colParticulers").Value = "Sundry Creditor or Payable"
        If fetchSunCreditors() + fetchPurchaseCheck() > 0 Then
            dgv.Rows(n + 5).Cells("colCredit").Value = fetchSunCreditors() + fetchPurchaseCheck()
            sumcr = sumcr + fetchSunCreditors() + fetchPurchaseCheck()
        Else
            dgv.Rows(n + 5).Cells("colDebit").Value = -(fetchSunCreditors() + fetchPurchaseCheck())
            sumdr = sumdr - (fetchSunCreditors() + fetchPurchaseCheck())
        End If
        table = fetchSunCreditorsDetailed("Creditor")
        Dim p As Integer = n + 5
        ' p starts at the creditor heading (n+5) and advances once per creditor, so creditor j is
        ' written at row n+6+j.
        For j = 0 To table.Rows.Count - 1
            p = p + 1
            dgv.Rows.Add()
            If table.Rows.Count > 0 Then
                dgv.Rows(p).Cells("colParticulers").Value = table.Rows(j)(0)
                dgv.Rows(p).Cells("colParticulers").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' A positive party balance goes to colCamt and a non-positive one is negated into
                ' colDamt. These sub-columns are not added to sumdr or sumcr.
                If table.Rows(j)(1) > 0 Then
                    dgv.Rows(p).Cells("colCamt").Value = table.Rows(j)(1)
                Else

                    dgv.Rows(p).Cells("colDamt").Value = -table.Rows(j)(1)
                End If
            End If
        Next
        ' Resetting n keeps n+6 just after the last creditor. For example, with n = 0 and three
        ' creditors, p ends at 8, n becomes 3, and the debtor heading goes to row 9.
        n = p - 5
        dgv.Rows(n + 6).Cells("colParticulers").Value = "Sundry Debtor Or Bill Receivable"
        If fetchSunDebtors() + fetchsalesCheck() > 0 Then
            dgv.Rows(n + 6).Cells("colDebit").Value = fetchSunDebtors() + fetchsalesCheck()
            sumdr = sumdr + fetchSunDebtors() + fetchsalesCheck()
        Else
            dgv.Rows(n + 6).Cells("colCredit").Value = -(fetchSunDebtors() + fetchsalesCheck())
            sumcr = sumcr - (fetchSunDebtors() + fetchsalesCheck())
        End If
        table2 = fetchSunCreditorsDetailed("Debtor")
        ' p steps onto the debtor heading row (n+6) so the first debtor is written one row below
        ' it.
        p = p + 1
        For j = 0 To table2.Rows.Count - 1
            p = p + 1
            dgv.Rows.Add()
            If table2.Rows.Count > 0 Then
                dgv.Rows(p).Cells("colParticulers").Value = table2.Rows(j)(0)
                dgv.Rows(p).Cells("colParticulers").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Debtors use the opposite mapping to creditors: a positive balance goes to
                ' colDamt and a non-positive one, negated, goes to colCamt.
                If table2.Rows(j)(1) > 0 Then
                    dgv.Rows(p).Cells("colDamt").Value = table2.Rows(j)(1)
                Else

                    dgv.Rows(p).Cells("colCamt").Value = -table2.Rows(j)(1)
                End If
            End If

        Next
        ' Subtracting 6 puts row n+7 right after the last debtor. Continuing the example, two
        ' debtors take p from 9 to 11, n becomes 5, and Purchase lands on row 12.
        n = p - 6
        dgv.Rows(n + 7).Cells("colParticulers").Value = "Purchase"
        dgv.Rows(n + 7).Cells("colDebit").Value = fetchPurchase()
        sumdr = sumdr + fetchPurchase()

        ' This row is labelled Freight Received but shows fetchPurchaseFreight as a debit, the
        ' same figure the summary labels Freight on Purchase.
        dgv.Rows(n + 8).Cells("colParticulers").Value = "Freight Received"
        dgv.Rows(n + 8).Cells("colDebit").Value = fetchPurchaseFreight()
        sumdr = sumdr + fetchPurchaseFreight()
        dgv.Rows(n + 9).Cells("colParticulers").Value = "Sales"
        dgv.Rows(n + 9).Cells("colCredit").Value = fetchsales()
        sumcr = sumcr + fetchsales()


        dgv.Rows(n + 10).Cells("colParticulers").Value = "Tax Collected"
        ' Unlike the summary, the net tax goes to whichever column keeps it positive. For example,
        ' 1200 collected against 1500 paid shows 300 as a debit, and equal amounts show 0 as a
        ' debit.
        If fetchsalestax() > fetchPurchasetax() Then
            dgv.Rows(n + 10).Cells("colCredit").Value = fetchsalestax() - fetchPurchasetax()
            sumcr = sumcr + (fetchsalestax() - fetchPurchasetax())
        Else
            dgv.Rows(n + 10).Cells("colDebit").Value = fetchPurchasetax() - fetchsalestax()
            sumdr = sumdr + (fetchPurchasetax() - fetchsalestax())
        End If

        ' The VAT breakdown rows put the gross collected and paid figures in the sub-columns,
        ' centered and not added to the totals, under the net Tax Collected row.
        dgv.Rows(n + 11).Cells("colParticulers").Value = "Vat Collected"
        dgv.Rows(n + 11).Cells("colParticulers").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv.Rows(n + 11).Cells("colCamt").Value = fetchsalestax()

        dgv.Rows(n + 12).Cells("colParticulers").Value = "Vat Paid"
        dgv.Rows(n + 12).Cells("colParticulers").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv.Rows(n + 12).Cells("colDamt").Value = fetchPurchasetax()

    End Sub
    ''' <summary>
    ''' Freight charged on sales in the period: machine sale fright plus spares sale freight, both
    ''' status 0. The dcqueuemaster discount query also runs here, but its value is not part of the
    ''' returned sum.
    ''' </summary>
    Function fetchSalesFreight() As Double
        Dim amt11, amt22, amt33 As Double
        Dim cmd As New SqlCommand("Select sum(fright) from machine_sale_master where  status=0 and saledate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim

        Dim dr As SqlDataReader

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                amt11 = dr(0)
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Dim cmd1 As SqlCommand
        Dim dr1 As SqlDataReader
        cmd1 = New SqlCommand("Select sum(Discount) from dcqueuemaster where  salesdate between @from and @to and status=0", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        dr1 = cmd1.ExecuteReader
        While dr1.Read
            If Not IsDBNull(dr1(0)) Then
                amt22 = dr1(0)
            End If
        End While
        dr1.Close()
        con.dupcon.Close()
        Dim cmd2 As SqlCommand
        Dim dr2 As SqlDataReader
        cmd2 = New SqlCommand("Select sum(freight) from spares_sales_master where  pdate between @from and @to and status=0", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        dr2 = cmd2.ExecuteReader
        While dr2.Read
            If Not IsDBNull(dr2(0)) Then
                amt33 = dr2(0)
            End If
        End While
        dr2.Close()
        con.dupcon.Close()
        Return amt11 + amt33
    End Function
    ''' <summary>
    ''' Freight on purchases: machine purchase fright for status 0 plus spares purchase freight with
    ''' no status filter, each 0 when NULL.
    ''' </summary>
    Function fetchPurchaseFreight() As Double
        Dim cmd, cmd1 As SqlCommand
        Dim dr, dr1 As SqlDataReader
        Dim amt1, amt2 As Double
        amt1 = 0
        amt2 = 0
        cmd = New SqlCommand("Select sum(fright) from MECHINE_PURCHASE_MASTER where  status=0 and pdate between @from and @to and status=0", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        dr = cmd.ExecuteReader
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                amt1 = dr(0)
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        cmd1 = New SqlCommand("Select sum(freight) from spares_purchase_master where pdate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        dr1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dr1.Read
            If Not IsDBNull(dr1(0)) Then
                amt2 = dr1(0)
            End If
        End While
        dr1.Close()
        Return amt1 + amt2

    End Function
    ''' <summary>
    ''' Reads Paidamt row by row without SUM, so the returned value is the Paidamt of the last row
    ''' read in the range, or 0 when there are none.
    ''' </summary>
    Function fetchDcAmountCollected() As Double
        Dim flb As Double = 0
        Dim cmd As New SqlCommand("SELECT    Paidamt  FROM    dcqueuemaster   WHERE  (SalesDate BETWEEN @from AND @to)", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                flb = dr(0)
            End If
        End While
        dr.Close()
        Return flb

    End Function
    ''' <summary>
    ''' Same single-value pattern as fetchDcAmountCollected, limited to rows with status 1.
    ''' </summary>
    Function fetchDcAmountReturn() As Double
        Dim flb As Double = 0
        Dim cmd As New SqlCommand("SELECT    Paidamt  FROM    dcqueuemaster   WHERE  (SalesDate BETWEEN @from AND @to) and status=1", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                flb = dr(0)
            End If
        End While
        dr.Close()
        Return flb

    End Function
    ''' <summary>
    ''' Discounts received on purchases: the discount column summed over status 0 machine and spares
    ''' purchases in the period.
    ''' </summary>
    Function fetchPurchaseDisc() As Double
        Dim amt11, amt22 As Double
        Dim cmd As New SqlCommand("Select sum(discount) from MECHINE_PURCHASE_MASTER where status=0 and pdate between @from and @to", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim dr, dr1 As SqlDataReader

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If

        dr = cmd.ExecuteReader
        con.dupcon.Close()
        While dr.Read
            If Not IsDBNull(dr(0)) Then
                amt11 = dr(0)
            End If
        End While
        dr.Close()
        Dim cmd1 As SqlCommand
        cmd1 = New SqlCommand("Select sum(discount) from spares_purchase_master where status=0 and pdate between @from and @to", con.dupcon)
        cmd1.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd1.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr1 = cmd1.ExecuteReader
        con.dupcon.Close()
        While dr1.Read
            If Not IsDBNull(dr1(0)) Then
                amt22 = dr1(0)
            End If
        End While
        dr1.Close()
        Return amt11 + amt22
    End Function
    ''' <summary>
    ''' Discounts allowed on sales: machine and spares sale discounts for status 0 in the period.
    ''' The dcqueuemaster discount is queried into amt2 but left out of the returned sum.
    ''' </summary>
    Function fetchsalesDisc() As Double
        Dim amt1, amt2, amt3 As Double
        Dim amt111 As Double
        Dim cmd As New SqlCommand("Select sum(Discount) from machine_sale_master where  saledate between @from and @to and status=0", con.dupcon)
        cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim
        Dim dr1 As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr1 = cmd.ExecuteReader
        con.dupcon.Close()
        While dr1.Read
            If Not IsDBNull(dr1(0)) Then
                amt1 = dr1(0)
            End If
        End While
        dr1.Close()

        Dim cmd3 As SqlCommand
        cmd3 = New SqlCommand("Select sum(Discount) from spares_sales_master where  pdate between @from and @to and status=0", con.dupcon)
        cmd3.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd3.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim

        Dim dr3 As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr3 = cmd3.ExecuteReader
        con.dupcon.Close()
        While dr3.Read
            If Not IsDBNull(dr3(0)) Then
                amt3 = dr3(0)
            End If
        End While
        dr3.Close()
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("Select sum(Discount) from dcqueuemaster where  salesdate between @from and @to and status=0", con.dupcon)
        cmd2.Parameters.Add("@from", SqlDbType.DateTime).Value = dtpFromdate.Text.Trim
        cmd2.Parameters.Add("@to", SqlDbType.DateTime).Value = dtpTodate.Text.Trim

        Dim dr2 As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr2 = cmd2.ExecuteReader
        con.dupcon.Close()
        While dr2.Read
            If Not IsDBNull(dr2(0)) Then
                amt2 = dr2(0)
            End If
        End While
        dr2.Close()

        amt111 = amt1 + amt3
        Return amt111

    End Function

End Class
