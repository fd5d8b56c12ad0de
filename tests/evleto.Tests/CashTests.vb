''' <summary>
''' Cash, bank and vouchers: cash in hand, payment vouchers, receipts, deposits, cheques and
''' the deposit report, tried as a new user would: signed into the company of this run, each job is
''' opened from its menu and driven through its form.
''' </summary>
<Collection("program")>
Public Class CashTests
    ''' <summary>
    ''' Set only after every master entry has succeeded. If a step throws, the next test's SignIn
    ''' enters them all again.
    ''' </summary>
    Private Shared seeded As Boolean
    ''' <summary>
    ''' The same values fill the bank forms and select the account in BankBalance, so the two always
    ''' agree.
    ''' </summary>
    Private Const Bank As String = "SBI", Branch As String = "TOWN", AccNo As String = "111"

    ''' <summary>
    ''' This reads the active balance row of the account. CDbl throws on a missing row, so this
    ''' needs the account made in SignIn.
    ''' </summary>
    Private Shared Function BankBalance() As Double
        Return CDbl(Scalar("select camt from balance where status=0 and accno=@p0", AccNo))
    End Function

    ''' <summary>
    ''' Signs in (master1). The first time, what a new user enters before these jobs: a financial
    ''' year, a bank account (Master > Bank Creation) and the opening cash (Master > Cash in hand).
    ''' </summary>
    Private Shared Sub SignIn()
        ' Set before the run, so the answer is in place for every form action that follows, the
        ' deletes in these tests included.
        Ui.Answer = DialogResult.Yes
        Ui.Run(Sub()
                   SignInTo("CASH")
                   ' Every test in this class shares the CASH company. The masters are entered
                   ' only on the first call, so later tests measure changes against balances taken
                   ' after sign-in.
                   If Not seeded Then
                       FinancialYear()
                       F.master1.BankCreationToolStripMenuItem.PerformClick()
                       With F.Bankcreation
                           .txtbname.Text = Bank : .txtplace.Text = Branch : .txtaccno.Text = AccNo : .txtiamt.Text = "50000"
                           .btnadd.PerformClick()
                           .Close()
                       End With
                       F.master1.CashInHandToolStripMenuItem.PerformClick()
                       F.cashinhand.txtAmount.Text = "10000"
                       F.cashinhand.btnSave.PerformClick()
                       F.cashinhand.Close()
                       seeded = True
                   End If
                   ' Clearing last means each test's message checks see only its own messages, not
                   ' the seeding ones.
                   Ui.ClearMessages()
               End Sub)
    End Sub

    <Fact>
    Public Sub CashInHandIsEnteredOnce()
        Ui.Run(Sub()
                   ' A separate company is used so that no cash in hand has been entered yet,
                   ' which SignIn would already have done for CASH.
                   SignInTo("CASHIN")
                   FinancialYear()
                   Ui.ClearMessages()
                   For Each amount In {"2500", "100"}
                       F.master1.CashInHandToolStripMenuItem.PerformClick()
                       F.cashinhand.txtAmount.Text = amount
                       F.cashinhand.btnSave.PerformClick()
                       F.cashinhand.Close()
                   Next
                   ' Comparing the whole array checks both the order and that no other message was
                   ' shown: the first save is accepted and the second refused.
                   Assert.Equal(New String() {"Cash in hand entered successfully!", "Cash in hand already entered!"}, Ui.Messages.ToArray())
               End Sub)
        ' The refused second amount leaves the first in place: 2500, not 100 or 2600.
        Assert.Equal(2500.0, CashInHand())
        Assert.Equal(1, CInt(Scalar("select count(*) from cashtransactionhistory where payid='cashinhand' and cashinc=2500")))
    End Sub

    <Fact>
    Public Sub PaymentVoucherIsSavedModifiedAndDeleted()
        SignIn()
        ' Baselines are taken because other tests in this class change the same balances, so only
        ' differences are checked.
        Dim cash0 = CashInHand(), bank0 = BankBalance()
        Ui.Run(Sub()
                   F.master1.PaymentEntryToolStripMenuItem.PerformClick()
                   With F.PaymentEntry
                       .txtpurpose.Text = "PETTY CASH" : .txtincharge.Text = "RAVI" : .cbopay.Text = "Self" : .rb1.Checked = True
                       .cbobank.Text = Bank : .cbobranch.Text = Branch : .cboaccno.Text = AccNo : .txtamt.Text = "1000"
                       .btnsave.PerformClick()
                       Assert.Contains("Payment details added successfully!", Ui.Messages)
                       ' The options chosen above make the voucher move 1000 from the bank into
                       ' cash, as these two checks show.
                       Assert.Equal(bank0 - 1000, BankBalance())
                       Assert.Equal(cash0 + 1000, CashInHand())
                       ' The voucher is picked by its purpose, since its row position depends on
                       ' vouchers that other tests saved.
                       ClickCell(.dgv1, "colselect", RowOf(.dgv1, "colpurpose", "PETTY CASH"))
                       .txtamt.Text = "1500"
                       .btnmodify.PerformClick()
                       Assert.Contains("Payment details modified successfully!", Ui.Messages)
                       ' Changing 1000 to 1500 moves the bank by the difference, 500 more, leaving
                       ' bank0 - 1500.
                       Assert.Equal(bank0 - 1500, BankBalance())
                       ClickCell(.dgv1, "colselect", RowOf(.dgv1, "colpurpose", "PETTY CASH"))
                       .btndelete.PerformClick()
                       Assert.Contains("Payment details deleted successfully!", Ui.Messages)
                       .Close()
                   End With
               End Sub)
        ' Deleting the voucher restores both balances to their starting values and leaves no
        ' active withdraw row.
        Assert.Equal(bank0, BankBalance())
        Assert.Equal(cash0, CashInHand())
        Assert.Equal(0, CInt(Scalar("select count(*) from withdraw where purpose='PETTY CASH' and status=0")))
    End Sub

    <Fact>
    Public Sub CashReceiptIsSaved()
        SignIn()
        Dim cash0 = CashInHand()
        Ui.Run(Sub()
                   F.master1.ReceipEntryToolStripMenuItem.PerformClick()
                   With F.Receipt
                       .cbostation.Text = "SERVICE" : .txtincharge.Text = "KUMAR" : .rb1.Checked = True : .txtPayment.Text = "700"
                       .btnPay.PerformClick()
                       Assert.Contains("Receipt details Added successfully!", Ui.Messages)
                       ' The receipt adds 700 to cash.
                       Assert.Equal(cash0 + 700, CashInHand())
                       Assert.Equal(1, CInt(Scalar("select count(*) from payment where incharge='KUMAR' and paidamt=700 and status=0")))
                       ClickCell(.dgv1, "btnselect", RowOf(.dgv1, "colincharge", "KUMAR"))
                       .txtPayment.Text = "450"
                       .btnmodify.PerformClick()
                       ' The expected message begins with a space, matching the text the form
                       ' shows.
                       Assert.Contains(" Payment details Modified successfully!", Ui.Messages)
                       ' The modification replaces 700 with 450, so cash ends 450 above the
                       ' baseline, not 1150.
                       Assert.Equal(cash0 + 450, CashInHand())
                       ClickCell(.dgv1, "btnselect", RowOf(.dgv1, "colincharge", "KUMAR"))
                       .btndelete.PerformClick()
                       Assert.Contains("Payment details deleted successfully!", Ui.Messages)
                       .Close()
                   End With
               End Sub)
        Assert.Equal(cash0, CashInHand())
        Assert.Equal(0, CInt(Scalar("select count(*) from payment where incharge='KUMAR' and status=0")))
    End Sub

    <Fact>
    Public Sub DepositMovesCashToTheBankAndTheReportListsIt()
        SignIn()
        Dim cash0 = CashInHand(), bank0 = BankBalance()
        Ui.Run(Sub()
                   F.master1.DepositToolStripMenuItem.PerformClick()
                   With F.Depositform
                       .txtincharge.Text = "DEPOSITOR" : .txtamt.Text = "3000" : .cbobank.Text = Bank : .cbobranch.Text = Branch : .cboaccno.Text = AccNo
                       .btnsave.PerformClick()
                       Assert.Contains("Records Added successfully to the database!", Ui.Messages)
                       .Close()
                   End With
                   F.master1.DepositReportToolStripMenuItem.PerformClick()
                   With F.DepositReport
                       .btnsearch.PerformClick()
                       ' RowOf returns -1 when no row matches, and Rows(-1) would throw, so a
                       ' missing deposit fails here.
                       Dim row = .dgv.Rows(RowOf(.dgv, "colincharge", "DEPOSITOR"))
                       Assert.Equal(3000.0, CDbl(row.Cells("colamt").Value))
                       Assert.Equal(AccNo, CStr(row.Cells("colaccno").Value))
                       .Close()
                   End With
               End Sub)
        ' The deposit takes 3000 from cash and adds the same to the bank.
        Assert.Equal(cash0 - 3000, CashInHand())
        Assert.Equal(bank0 + 3000, BankBalance())
    End Sub

    ''' <summary>A deposit picked in the grid and deleted after its amount box was changed: the saved amount goes back.</summary>
    <Fact>
    Public Sub DepositDeletedAfterAnEditTakesBackTheSavedAmount()
        SignIn()
        Dim cash0 = CashInHand(), bank0 = BankBalance()
        Ui.Run(Sub()
                   F.master1.DepositToolStripMenuItem.PerformClick()
                   With F.Depositform
                       .txtincharge.Text = "SLIP" : .txtamt.Text = "800" : .cbobank.Text = Bank : .cbobranch.Text = Branch : .cboaccno.Text = AccNo
                       .btnsave.PerformClick()
                       ClickCell(.dgv, "colselect", RowOf(.dgv, "colincharge", "SLIP"))
                       .txtamt.Text = "80"
                       ' With 800 saved and 80 typed, a delete based on the box would leave cash
                       ' at cash0 - 720. The checks below expect exactly cash0 and bank0.
                       .btndelete.PerformClick()
                       Assert.Contains("Records deleted successfully!", Ui.Messages)
                       .Close()
                   End With
               End Sub)
        Assert.Equal(cash0, CashInHand())
        Assert.Equal(bank0, BankBalance())
    End Sub

    ''' <summary>Two cheque vouchers; Transaction > Cheque > Payments passes one and cancels the other.</summary>
    <Fact>
    Public Sub ChequeIsPassedAndAnotherCancelled()
        SignIn()
        Dim bank0 = BankBalance()
        Ui.Run(Sub()
                   F.master1.PaymentEntryToolStripMenuItem.PerformClick()
                   With F.PaymentEntry
                       For Each c In {"600201", "600202"}
                           ' rbc2 selects the cheque fields, so each voucher is saved with its own
                           ' cheque number and 1200.
                           .txtpurpose.Text = "SUPPLIES " & c : .txtincharge.Text = "VENDOR" : .cbopay.Text = "Other" : .rbc2.Checked = True
                           .cbobank.Text = Bank : .cbobranch.Text = Branch : .cboaccno.Text = AccNo : .txtchno.Text = c : .txtchamt.Text = "1200"
                           .btnsave.PerformClick()
                       Next
                       .Close()
                   End With
                   F.master1.PaymentsToolStripMenuItem.PerformClick()
                   With F.chequedetails
                       ' Clicking the pass cell on the row of cheque 600201 passes it, with no
                       ' other button.
                       ClickCell(.dgv, "colpass", RowOf(.dgv, "colcno", "600201"))
                       Assert.Contains("Cheque passed successfully!", Ui.Messages)
                       ClickCell(.dgv, "colcancel", RowOf(.dgv, "colcno", "600202"))
                       Assert.Contains("Cheque cancelled successfully!", Ui.Messages)
                       ' A passed cheque drops out of the list, so RowOf finds no row for it.
                       Assert.Equal(-1, RowOf(.dgv, "colcno", "600201"))
                       .Close()
                   End With
               End Sub)
        ' Only the passed cheque changes the bank. The net change is one cheque's 1200, the
        ' cancelled one adding nothing.
        Assert.Equal(bank0 - 1200, BankBalance())
        Assert.True(CBool(Scalar("select chequestatus from withdraw where chno='600201'")))
        Assert.True(CBool(Scalar("select cancelstate from withdraw where chno='600202'")))
        ' The cancelled cheque carries cancelstate but never chequestatus.
        Assert.False(CBool(Scalar("select chequestatus from withdraw where chno='600202'")))
    End Sub

    <Fact>
    Public Sub EmptyAmountIsRefused()
        SignIn()
        ' The withdraw count is taken first, so the refusal can be shown to have saved no row.
        Dim n = CInt(Scalar("select count(*) from withdraw"))
        Ui.Run(Sub()
                   F.master1.PaymentEntryToolStripMenuItem.PerformClick()
                   With F.PaymentEntry
                       .txtpurpose.Text = "TEA" : .txtincharge.Text = "RAVI" : .rb3.Checked = True : .txtamt.Text = ""
                       .btnsave.PerformClick()
                       Assert.Contains("Please enter the amount!", Ui.Messages)
                       .Close()
                   End With
               End Sub)
        Assert.Equal(n, CInt(Scalar("select count(*) from withdraw")))
    End Sub
End Class
