''' <summary>
''' Final accounts from master1's Accounts menu, after a purchase, the opening cash and the
''' bank account: trial balance, profit and loss account and balance sheet each balance and print. Receipts on
''' the administrator's older receipt screen (salesaccountsOld): against a customer's sale bill and from a ledger.
''' </summary>
<Collection("program")>
Public Class AccountsJobsTests
    Inherits JobsTest

    ''' <summary>
    ''' Buys only when no purchase exists yet, so the trial balance's Purchase line has a debit
    ''' whichever test runs first.
    ''' </summary>
    Public Sub New()
        Jobs()
        If CInt(Scalar("select count(*) from mechine_purchase_master")) = 0 Then Buy("AC1", "AC-1", "AC-2")
    End Sub

    ''' <summary>The two totals the statement shows under its underlines.</summary>
    Private Shared Function Totals(grid As DataGridView, debit As String, credit As String) As Double()
        ' Finds the first row whose debit cell starts with an underline and takes the row after
        ' it. Appending "" turns an empty (Nothing) cell into "" before CStr. With no underline
        ' row, First throws and the test fails.
        Dim r = grid.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells(debit).Value & "").StartsWith("___")).Index + 1
        Return {CDbl(grid.Rows(r).Cells(debit).Value), CDbl(grid.Rows(r).Cells(credit).Value)}
    End Function

    ''' <summary>The pictures PowerPacks' PrintForm has taken (other runs may add theirs to the same folder).</summary>
    Private Shared Function Prints() As Integer
        ' Counts the PNG files in EVLETO_PRINT_DIR, or in the temp folder's "prints" when that
        ' variable is unset. A missing folder counts as 0. Tests compare the count before and
        ' after printing, so files left by other runs do not matter.
        Dim dir = If(Environment.GetEnvironmentVariable("EVLETO_PRINT_DIR"), IO.Path.Combine(IO.Path.GetTempPath(), "prints"))
        Return If(IO.Directory.Exists(dir), IO.Directory.GetFiles(dir, "*.png").Length, 0)
    End Function

    ''' <summary>Enter in a box, as the user presses it.</summary>
    Private Shared Sub Enter(box As Control)
        ' Calls the protected OnKeyDown through reflection, because KeyDown cannot be raised from
        ' outside the control. The form's Enter handling then runs as it would for a real key
        ' press.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {New KeyEventArgs(Keys.Enter)})
    End Sub

    Private Shared Function BankBalance() As Double
        ' Reads the current (status=0) balance of account 3333, which the first test creates with
        ' a 10000 opening amount.
        Return CDbl(Scalar("select camt from balance where status=0 and accno='3333'"))
    End Function

    ''' <summary>Sales > Accounts: a cash and a bank receipt (to an account of its own) against a sale bill, then the cash one modified.</summary>
    <Fact>
    Public Sub ReceiptsAgainstASaleBillAreSavedListedAndModified()
        Buy("AR1", "AR-1")
        Sell("LEELA STORES", "3000", "AR-1")
        Act(Sub()
                 Menu(F.master1.BankCreationToolStripMenuItem)
                 With F.Bankcreation
                     .txtbname.Text = "INDIAN" : .txtplace.Text = "KOLLAM" : .txtaccno.Text = "3333" : .txtiamt.Text = "10000"
                     .btnadd.PerformClick()
                     .Close()
                 End With
             End Sub)
        ' The baselines are taken after the bank is created, so the opening 10000 is already in
        ' bank0 and only the receipts count.
        Dim cash0 = CashInHand(), bank0 = BankBalance()
        Dim bal0 = CDbl(Scalar("select bal from sundry_details where status=0 and type='Debtor' and name='LEELA STORES'"))
        Act(Sub()
                 Menu(F.master1.ToolStripMenuItem4)
                 With F.salesaccountsOld
                     .cbosuper.Text = "LEELA STORES"
                     ' Pressing Enter after the customer name lets the form react to the chosen
                     ' customer, as it would for a user, before a payment mode is set.
                     Enter(.cbosuper)
                     .rb1.Checked = True : .txtPAmt.Text = "1200"
                     .btnPay.PerformClick()
                 End With
             End Sub)
        ' The bank book's credits run 900000 ahead of its debits: a healthy balance, no overdraft.
        Exec("insert into bank_details(pdate,purpose,amount,amounttype) values('2026-01-01','DEPOSIT',900000,'Income')")
        Act(Sub()
                 With F.salesaccountsOld
                     ' rb3 with the new account makes an 800 bank receipt. txtPAmt is set to 0 so
                     ' this save adds no cash.
                     .rb3.Checked = True : .txtbank.Text = "INDIAN" : .txtbranch.Text = "KOLLAM" : .txtaccno.Text = "3333" : .txtcamt.Text = "800" : .txtPAmt.Text = "0"
                     .btnPay.PerformClick()
                     ' Both saves are counted: the cash receipt from the earlier block and this
                     ' bank receipt.
                     Assert.Equal(2, Ui.Messages.Where(Function(m) m = "Payment added sucessfully to the database").Count)
                     ' Rows with colpno "0" are taken as the receipts. The cash one has 1200 in
                     ' column 14 and 0 in column 12; the bank one has 0 and 800.
                     Dim receipts = .dgv.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells("colpno").Value & "") = "0").ToList()
                     Assert.Equal({1200.0, 0.0}, receipts.Select(Function(r) CDbl(r.Cells("DataGridViewTextBoxColumn14").Value)))
                     Assert.Equal({0.0, 800.0}, receipts.Select(Function(r) CDbl(r.Cells("DataGridViewTextBoxColumn12").Value)))
                 End With
             End Sub)
        Assert.Equal(cash0 + 1200, CashInHand())
        Assert.Equal(bank0 + 800, BankBalance())
        ' Both receipts reduce the debtor: 1200 + 800 = 2000 off its balance.
        Assert.Equal(bal0 - 2000, CDbl(Scalar("select bal from sundry_details where status=0 and type='Debtor' and name='LEELA STORES'")))
        Act(Sub()
                 With F.salesaccountsOld
                     ' Selects the cash receipt, the row with colpno 0 and 1200 paid, so the
                     ' modify below acts on it and not on the bank receipt.
                     ClickCell(.dgv, "colselect", .dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("colpno").Value & "") = "0" AndAlso CDbl(r.Cells("DataGridViewTextBoxColumn14").Value) = 1200).Index)
                     .txtPAmt.Text = "1500"
                     .btnmodify.PerformClick()
                     Assert.Contains("Payment modified sucessfully to the database", Ui.Messages)
                     .Close()
                 End With
             End Sub)
        ' Changing 1200 to 1500 adds the 300 difference to cash and to the debtor's reduction
        ' (2000 + 300 = 2300), and leaves the bank alone.
        Assert.Equal(cash0 + 1500, CashInHand())
        Assert.Equal(bank0 + 800, BankBalance())
        Assert.Equal(bal0 - 2300, CDbl(Scalar("select bal from sundry_details where status=0 and type='Debtor' and name='LEELA STORES'")))
    End Sub

    ''' <summary>Receipt Entry: a cash-through-bank receipt modified moves only its own bank's balance, not another bank's account of the same number.</summary>
    <Fact>
    Public Sub ModifiedBankReceiptLeavesAnotherBankWithTheSameAccountNumber()
        ' Both banks get account number 7777 and a 10000 opening amount, so only the bank name
        ' tells their balance rows apart.
        Act(Sub()
                 For Each b In {"UCO", "DHANALAKSHMI"}
                     Menu(F.master1.BankCreationToolStripMenuItem)
                     F.Bankcreation.txtbname.Text = b : F.Bankcreation.txtplace.Text = b & " TOWN" : F.Bankcreation.txtaccno.Text = "7777" : F.Bankcreation.txtiamt.Text = "10000"
                     F.Bankcreation.btnadd.PerformClick()
                     F.Bankcreation.Close()
                 Next
             End Sub)
        Act(Sub()
                 Menu(F.master1.ReceipEntryToolStripMenuItem)
                 With F.Receipt
                     .cbostation.Text = "SERVICE" : .txtincharge.Text = "MOHAN" : .rb3.Checked = True : .txtbank.Text = "CASH"
                     ' The receipt is dated 30 days back and paid into the first bank's branch and
                     ' account for 800.
                     .dtpPaydate.Value = Today.AddDays(-30) : .txttobank.Text = "UCO" : .cbobranch.Text = "UCO TOWN" : .txtaccno.Text = "7777" : .txtcamt.Text = "800"
                     .btnPay.PerformClick()
                     ' The saved receipt is found by its in-charge name and loaded for modifying.
                     ClickCell(.dgv1, "btnselect", RowOf(.dgv1, "colincharge", "MOHAN"))
                     .txtcamt.Text = "500"
                     .btnmodify.PerformClick()
                     Assert.Contains(" Payment details Modified successfully!", Ui.Messages)
                     .Close()
                 End With
             End Sub)
        ' After 800 is changed to 500, the first bank ends at 10000 + 500 = 10500, and the second
        ' bank, with the same account number, stays at 10000.
        Assert.Equal(10500.0, CDbl(Scalar("select camt from balance where status=0 and bname='UCO'")))
        Assert.Equal(10000.0, CDbl(Scalar("select camt from balance where status=0 and bname='DHANALAKSHMI'")))
    End Sub

    ''' <summary>Transaction > Voucher Entry > Receipt: refused without a ledger, then a ledger's cash receipt saved, listed and printed.</summary>
    <Fact>
    Public Sub LedgerReceiptIsSavedListedAndPrinted()
        ' Creates the debtor ledger that the receipt is entered against, with an opening balance
        ' of 100.
        Act(Sub()
                 Menu(F.master1.DebtorToolStripMenuItem)
                 F.sundrydetails.txtname.Text = "BROKERAGE" : F.sundrydetails.txtBalance.Text = "100" : F.sundrydetails.txtCreditLimit.Text = "0"
                 F.sundrydetails.bnEnter.PerformClick()
                 F.sundrydetails.Close()
             End Sub)
        Dim cash0 = CashInHand()
        Act(Sub()
                 Menu(F.master1.ReceiptToolStripMenuItem)
                 With F.salesaccountsOld
                     .btnPay.PerformClick()
                     ' Comparing with a one-element array shows the refusal is the only message so
                     ' far and that nothing else was reported before the ledger was entered.
                     Assert.Equal({"Please enter the ledger name!"}, Ui.Messages)
                     .cbosuper.Text = "BROKERAGE"
                     Enter(.cbosuper)
                     .rb1.Checked = True : .txtPAmt.Text = "900"
                     .btnPay.PerformClick()
                     Assert.Contains("Payment added sucessfully to the database", Ui.Messages)
                     ' Parsing with CDbl and then ToString makes a formatted amount such as 900.00
                     ' compare as "900".
                     Assert.Equal({"900"}, Shown(.dgv, "DataGridViewTextBoxColumn14").Select(Function(x) CDbl(x).ToString))
                     .Btnprnt.PerformClick()
                     .Close()
                 End With
                 ' The printed report's Paid field must carry the same 900 that the grid listed.
                 Assert.Equal({"900"}, PrintsAndTaxTests.Report(F.puraccntprint.CrystalReportViewer1, "Paid").Select(Function(x) CDbl(x).ToString))
                 F.puraccntprint.Close()
             End Sub)
        Assert.Equal(cash0 + 900, CashInHand())
        ' Exactly one live row of type 1 for this ledger holds 900, so the refused first click
        ' saved nothing.
        Assert.Equal(1, CInt(Scalar("select count(*) from salesaccounts where status=0 and typ=1 and distributer='BROKERAGE' and paidamt=900")))
    End Sub

    ''' <summary>Transaction > Voucher Entry > Receipt for a staff user without Purchase (the newer salesaccounts): a ledger's cash receipt modified.</summary>
    <Fact>
    Public Sub StaffModifiesALedgerReceipt()
        ' Sets up a staff user who can add and modify transactions but is given only the three
        ' menus on the way to Receipt, then signs in as that user.
        Act(Sub()
                 Menu(F.master1.DebtorToolStripMenuItem)
                 F.sundrydetails.txtname.Text = "COMMISSION" : F.sundrydetails.txtBalance.Text = "0" : F.sundrydetails.txtCreditLimit.Text = "0"
                 F.sundrydetails.bnEnter.PerformClick()
                 F.sundrydetails.Close()
                 Menu(F.master1.CreateUserToolStripMenuItem1)
                 With F.UserRights
                     .txtUserName.Text = "RCPT1" : .txtPassword.Text = "pw1" : .chkTrnAdd.Checked = True : .chkTrnMod.Checked = True
                     For Each row As DataGridViewRow In .dgvMenus.Rows
                         ' Column 1 holds the menu id. The name is looked up in user_menus, and &
                         ' "" turns a missing result into "".
                         Dim name = Scalar("select menu_name from user_menus where master_form=1 and menu_id=@p0", row.Cells(1).Value) & ""
                         If {"TransactionToolStripMenuItem", "VoucherEntryToolStripMenuItem", "ReceiptToolStripMenuItem"}.Contains(name) Then row.Cells(0).Value = True
                     Next
                     .btnSave.PerformClick()
                     .Close()
                 End With
                 ' The new user signs in to the same company this class works in.
                 SelectAndSignIn("JOBS" & Stamp, "RCPT1", "pw1")
                 F.master.rb1.Checked = True
                 F.master.btngo.PerformClick()
             End Sub)
        Dim cash0 = CashInHand()
        Act(Sub()
                 Menu(F.master1.ReceiptToolStripMenuItem)
                 With F.salesaccounts
                     .txtGroup.Text = "OFFICE" : .cbosuper.Text = "COMMISSION"
                     Enter(.cbosuper)
                     .rb1.Checked = True : .txtPAmt.Text = "700"
                     .btnPay.PerformClick()
                 End With
             End Sub)
        Act(Sub()
                 With F.salesaccounts
                     ' Val reads a formatted 700 in the paid column as the number 700. The index
                     ' found is used to click the select cell of that row.
                     ClickCell(.dgv, "colselect", Array.FindIndex(Shown(.dgv, "DataGridViewTextBoxColumn14"), Function(x) Val(x) = 700))
                     .txtPAmt.Text = "800"
                     .btnmodify.PerformClick()
                     Assert.Contains("Payment modified sucessfully to the database", Ui.Messages)
                     .Close()
                 End With
             End Sub)
        Assert.Equal(cash0 + 800, CashInHand())
        ' Exactly one live row for the ledger, now at 800, shows the modify replaced the 700
        ' receipt rather than adding a second one.
        Assert.Equal(1, CInt(Scalar("select count(*) from salesaccounts where status=0 and distributer='COMMISSION' and paidamt=800")))
    End Sub

    <Fact>
    Public Sub TrialBalanceBalancesAndPrints()
        Act(Sub()
                   Menu(F.master1.TrialBalanceToolStripMenuItem)
                   With F.TrialBalanceOld
                       Dim t = Totals(.dgv, "colDebit", "colCredit")
                       Assert.True(t(0) > 0)
                       ' The debit and credit totals under the underline must be equal and greater
                       ' than zero.
                       Assert.Equal(t(0), t(1))
                       Assert.True(CDbl(.dgv.Rows(RowOf(.dgv, "colParticulers", "Purchase")).Cells("colDebit").Value) > 0)
                       ' Idle runs before printing, and printing opens the print preview checked
                       ' below.
                       Idle()
                       .btnPrint.PerformClick()
                       .Close()
                   End With
                   Assert.True(F.PrintPriview.Visible)
                   F.PrintPriview.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ProfitAndLossBalancesAndPrints()
        ' The PNG count is taken before the statement is opened, so a print made by this test
        ' raises it.
        Dim before = Prints()
        Act(Sub()
                   Menu(F.master1.ProfitAndLossAccountsToolStripMenuItem)
                   With F.ProfitAndLossAccount
                       Idle()
                       .bntSearch.PerformClick()
                       Dim t = Totals(.dgv, "colDebit", "colCredit")
                       Assert.True(t(0) > 0)
                       Assert.Equal(t(0), t(1))
                       .btnPrint.PerformClick()
                       .Close()
                   End With
               End Sub)
        Assert.True(Prints() > before)
    End Sub

    <Fact>
    Public Sub BalanceSheetBalancesAndPrints()
        Dim before = Prints()
        Act(Sub()
                   Menu(F.master1.BalanceSheetToolStripMenuItem)
                   With F.BalanceSheetOld
                       Idle()
                       .bntSearch.PerformClick()
                       Dim t = Totals(.dgv, "colDebit", "colCredit")
                       Assert.Equal(t(0), t(1))
                       ' The balance sheet's Cash In hand row must show, in its credit column, the
                       ' live cash figure from cashstatus.
                       Assert.Equal(CDbl(Scalar("select cashinhand from cashstatus where status=0")), CDbl(.dgv.Rows(RowOf(.dgv, "colAsset", "Cash In hand")).Cells("colCredit").Value))
                       .btnPrint.PerformClick()
                       .Close()
                   End With
               End Sub)
        Assert.True(Prints() > before)
    End Sub
End Class
