''' <summary>
''' The accounts reports: trial balance, day book, receipt and payment reports and the bank cheque register
''' each show the entries of their period (and account) and no others; a period without entries shows an empty
''' report, not an error. In a company of their own, with a financial year, two bank accounts and cash in hand.
''' </summary>
<Collection("program")>
Public Class AccountReportsTests
    Inherits JobsTest
    ''' <summary>
    ''' Shared, so it outlives the per-test instances: the company is seeded by the first test's
    ''' constructor only, and every later test reuses its financial year, bank accounts and cash.
    ''' </summary>
    Private Shared seeded As Boolean
    ''' <summary>
    ''' The tests use Past to Past.AddDays(5), which runs from 20 to 15 days ago, as the period
    ''' every test expects to be empty.
    ''' </summary>
    Private Shared ReadOnly Past As Date = Today.AddDays(-20)

    ''' <summary>
    ''' Every test signs in to the same company. Only the first test sets up a financial year, two
    ''' bank accounts that each open at 50000, and 10000 cash in hand.
    ''' </summary>
    Public Sub New()
        Ui.Answer = DialogResult.Yes
        Act(Sub()
                SignInTo("ACREP")
                ' This Return leaves only the lambda, so the sign-in above still runs for every
                ' test.
                If seeded Then Return
                seeded = True
                FinancialYear()
                ' Each triple is a bank name, its place and an account number. The two accounts
                ' have different numbers, so the cheque test can check that one account's list
                ' leaves out the other's cheque.
                For Each a In New String()() {New String() {"SBI", "TVM", "111"}, New String() {"CANARA", "KLM", "222"}}
                    F.master1.BankCreationToolStripMenuItem.PerformClick()
                    F.Bankcreation.txtbname.Text = a(0) : F.Bankcreation.txtplace.Text = a(1) : F.Bankcreation.txtaccno.Text = a(2) : F.Bankcreation.txtiamt.Text = "50000"
                    F.Bankcreation.btnadd.PerformClick()
                    F.Bankcreation.Close()
                Next
                F.master1.CashInHandToolStripMenuItem.PerformClick()
                F.cashinhand.txtAmount.Text = "10000"
                F.cashinhand.btnSave.PerformClick()
                F.cashinhand.Close()
            End Sub)
    End Sub

    ''' <summary>
    ''' Saves one receipt on Receipt Entry with rb1 checked, for the given purpose and amount, and
    ''' closes the form, so the tests find the voucher already posted when they open a report.
    ''' </summary>
    Private Shared Sub Receive(purpose As String, amount As String)
        Act(Sub()
                F.master1.ReceipEntryToolStripMenuItem.PerformClick()
                F.Receipt.cbostation.Text = purpose : F.Receipt.txtincharge.Text = "ANIL" : F.Receipt.rb1.Checked = True : F.Receipt.txtPayment.Text = amount
                F.Receipt.btnPay.PerformClick()
                F.Receipt.Close()
            End Sub)
    End Sub

    ''' <summary>
    ''' With no cheque number this saves a 300 payment to Self with rb1. With a cheque number it
    ''' saves a 1200 cheque to Other with rbc2. Both are taken from the account given by bank,
    ''' branch and account number.
    ''' </summary>
    Private Shared Sub Pay(purpose As String, bank As String, branch As String, accno As String, Optional cheque As String = "")
        Act(Sub()
                F.master1.PaymentEntryToolStripMenuItem.PerformClick()
                With F.PaymentEntry
                    .txtpurpose.Text = purpose : .txtincharge.Text = "ANIL" : .cbopay.Text = If(cheque = "", "Self", "Other")
                    If cheque = "" Then .rb1.Checked = True Else .rbc2.Checked = True
                    .cbobank.Text = bank : .cbobranch.Text = branch : .cboaccno.Text = accno
                    ' In a single-line If, everything after Else on the line belongs to Else, so
                    ' both the cheque number and the 1200 amount are set only in the cheque case.
                    If cheque = "" Then .txtamt.Text = "300" Else .txtchno.Text = cheque : .txtchamt.Text = "1200"
                    .btnsave.PerformClick()
                    .Close()
                End With
            End Sub)
    End Sub

    ''' <summary>
    ''' The 700 receipt shows as a credit on the RENT line in the report's opening period. After a
    ''' search over the empty window, the report still lists its heads with zero amounts.
    ''' </summary>
    <Fact>
    Public Sub TrialBalanceShowsThePeriodsReceiptsAndAnEmptyPeriodNone()
        Receive("RENT", "700")
        Act(Sub()
                Menu(F.master1.TrialBalanceToolStripMenuItem)
                With F.TrialBalanceOld
                    Assert.Equal(700.0, CDbl(.dgv.Rows(RowOf(.dgv, "colParticulers", "RENT")).Cells("colCredit").Value))
                    .dtpFromdate.Value = Past : .dtpTodate.Value = Past.AddDays(5)
                    .bntSearch.PerformClick()
                    ' An empty period does not clear the grid. The count of non-blank particulars
                    ' stays fixed, and the cash row is still found but shows 0.
                    Assert.Equal(22, Shown(.dgv, "colParticulers").Count(Function(x) x <> ""))
                    Assert.Equal(0.0, CDbl(.dgv.Rows(RowOf(.dgv, "colParticulers", "Current Asset[Cash]")).Cells("colCredit").Value))
                    .Close()
                End With
                Assert.Empty(Ui.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub DayBookShowsTheDaysVoucherAndAnEmptyPeriodNone()
        Pay("POSTAGE", "SBI", "TVM", "111")
        Act(Sub()
                Menu(F.master1.IncomeExpenseToolStripMenuItem)
                With F.otherexpenses
                    ' The 300 cash payment from Pay appears in this grid under this purpose text.
                    Assert.Contains("for POSTAGE-Cash from Bank", Shown(.dgv, "colpurpose"))
                    ' No search click follows. The assertion depends on the grid refreshing as
                    ' soon as the date pickers change.
                    .dtpFrom.Value = Past : .dtpTo.Value = Past.AddDays(5)
                    Assert.Empty(Shown(.dgv, "colpurpose"))
                    .Close()
                End With
                Assert.Empty(Ui.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub ReceiptAndPaymentReportsOfAnEmptyPeriodAreEmpty()
        Receive("SERVICE", "400")
        Pay("TEA", "SBI", "TVM", "111")
        Act(Sub()
                Menu(F.master1.ReceiptReportToolStripMenuItem)
                With F.ReceiptEntryReport
                    ' Index 0 selects the first purpose entry before the dates are narrowed to a
                    ' window around today.
                    .cboPurpose.SelectedIndex = 0
                    .dtpFrom.Value = Today.AddDays(-1) : .dtpTo.Value = Today.AddDays(1)
                    Assert.Contains("SERVICE", Shown(.dgv1, "colstation"))
                    .dtpFrom.Value = Past : .dtpTo.Value = Past.AddDays(5)
                    Assert.Empty(Shown(.dgv1, "colstation"))
                    .Close()
                End With
                Menu(F.master1.PaymentReportToolStripMenuItem)
                With F.paymentreport
                    .cbxPurpose.SelectedIndex = 0
                    .dtpFrom.Value = Today.AddDays(-1) : .dtpTo.Value = Today.AddDays(1)
                    Assert.Contains("TEA", Shown(.dgv1, "colpurpose"))
                    .dtpFrom.Value = Past : .dtpTo.Value = Past.AddDays(5)
                    ' Unlike the receipt report above, this report is searched with btnSearch
                    ' after its dates change.
                    .btnSearch.PerformClick()
                    Assert.Empty(Shown(.dgv1, "colpurpose"))
                    .Close()
                End With
                Assert.Empty(Ui.Messages)
            End Sub)
    End Sub

    ''' <summary>Transaction > Cheque Details lists one account's cheques, passes one, and shows none for an empty period.</summary>
    <Fact>
    Public Sub BankChequeDetailsListsTheAccountsChequesOnly()
        ' Two cheques are written, one on each seeded account, so the search for the first account
        ' can be checked to leave out the second.
        Pay("RENT DEPOSIT", "SBI", "TVM", "111", "700111")
        Pay("RENT DEPOSIT", "CANARA", "KLM", "222", "700222")
        Act(Sub()
                Menu(F.master1.ChequeDetailsToolStripMenuItem2)
                With F.Bankchequedetails
                    .cbobank.SelectedItem = "SBI" : .cbobranch.SelectedItem = "TVM" : .cboaccno.SelectedItem = "111"
                    .btnsearch.PerformClick()
                    Dim r = RowOf(.dgv, "colcno", "700111")
                    Assert.Equal("Payment", CStr(.dgv.Rows(r).Cells("coltype").Value))
                    Assert.DoesNotContain("700222", Shown(.dgv, "colcno"))
                    ' Passing the cheque takes it off the list: the following RowOf returns -1,
                    ' meaning no row holds that number.
                    ClickCell(.dgv, "colpass", r)
                    Assert.Contains("Cheque passed successfully!", Ui.Messages)
                    Assert.Equal(-1, RowOf(.dgv, "colcno", "700111"))
                    .dtp1.Value = Past : .dtp2.Value = Past.AddDays(5)
                    .btnsearch.PerformClick()
                    Assert.Empty(Shown(.dgv, "colcno"))
                    .Close()
                End With
            End Sub)
        ' The pass is also checked in the table: the withdraw row of that cheque has chequestatus
        ' true.
        Assert.True(CBool(Scalar("select chequestatus from withdraw where chno='700111'")))
    End Sub
End Class
