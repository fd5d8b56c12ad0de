''' <summary>
''' The Reports menu of master1: day book, work reports, customer search, machine history, bank
''' and cash reports, statutory registers, status, receipt and payment reports, return lists, manufactured stock.
''' </summary>
<Collection("program")>
Public Class ReportsJobsTests
    Inherits JobsTest

    ''' <summary>
    ''' Each test gets a new instance, so Jobs runs before every test here.
    ''' </summary>
    Public Sub New()
        Jobs()
    End Sub

    ''' <summary>
    ''' Buys one machine and checks that the day book shows the purchase's cash payment of 1000
    ''' under the distributer's name, then prints it.
    ''' </summary>
    <Fact>
    Public Sub DayBookListsThePurchasePaymentAndPrints()
        Buy("DB1", "DB-1")
        Act(Sub()
                   Menu(F.master1.IncomeExpenseToolStripMenuItem)
                   With F.otherexpenses
                       ' The row is found by its purpose text, which joins the distributer name
                       ' and the kind of payment.
                       Dim r = RowOf(.dgv, "colpurpose", "ACME SCALES-Machine Purchase by cash")
                       Assert.Equal(1000.0, CDbl(.dgv.Rows(r).Cells("colamt").Value))
                       .BtnPrint.PerformClick()
                       .Close()
                   End With
                   ' The print preview is checked after the day book form is closed.
                   Assert.True(F.PrintPriview.Visible)
                   F.PrintPriview.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Choosing bank, branch and account fills the balance report; account 1111 must show its
    ''' initial balance entry and a current balance of 50000. The passed and cancelled cheque
    ''' reports are only opened and closed, and no message may appear along the way.
    ''' </summary>
    <Fact>
    Public Sub BankReportsShowTheAccountAndItsEntries()
        Act(Sub()
                   Menu(F.master1.BankBalanceReportToolStripMenuItem)
                   With F.bankbalreport
                       .cbobank.SelectedItem = "SBI"
                       .cbobranch.SelectedItem = "TVM"
                       .cboaccno.SelectedItem = "1111"
                       Assert.Contains("Initial current Balance", Shown(.dgv1, "colparticular"))
                       Assert.Equal(50000.0, CDbl(.txtcbal.Text))
                       .Close()
                   End With
                   Menu(F.master1.BankPassedChequeToolStripMenuItem)
                   F.bankpassedcheque.Close()
                   Menu(F.master1.BankCancelledReportToolStripMenuItem)
                   F.bankcancelledcheque.Close()
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    ''' <summary>
    ''' The cash report must list the opening cash in hand and this test's purchase, leave out an
    ''' entry from an older financial year, and show the same balance as cashstatus.
    ''' </summary>
    <Fact>
    Public Sub CashReportListsTheYearsCashEntriesAndTheBalance()
        Buy("CR1", "CR-1")
        ' An entry in financial year 2001/2002, outside the current year, which the report must
        ' leave out; it is deleted again after the check.
        Exec("insert into cashtransactionhistory(cashid,cashdate,cashinc,cashexp,payid,particular,fina_year) values('cashold','2001-05-01',500,0,'old','LAST YEAR CASH','2001/2002')")
        Act(Sub()
                   Menu(F.master1.CashBalanceReportToolStripMenuItem)
                   With F.cashinhandreport
                       Assert.Contains("Opening Cash In Hand", Shown(.dgv1, "colparticular"))
                       Assert.Contains("ACME SCALES-Purchase", Shown(.dgv1, "colparticular"))
                       Assert.DoesNotContain("LAST YEAR CASH", Shown(.dgv1, "colparticular"))
                       ' The balance shown must equal cashinhand of the live cashstatus row.
                       Assert.Equal(CDbl(Scalar("select cashinhand from cashstatus where status=0")), CDbl(.txtcashbal.Text))
                       .Close()
                   End With
               End Sub)
        Exec("delete from cashtransactionhistory where cashid='cashold'")
    End Sub

    ''' <summary>
    ''' For two people, a receipt of 700 and a payment of 300 are entered. The receipt report must
    ''' list both for a window around today and refuse to print an empty period. The payment report
    ''' must show both and print.
    ''' </summary>
    <Fact>
    Public Sub ReceiptAndPaymentReportsListTheVouchers()
        Act(Sub()
                   For Each who In {"KUMAR", "RAJAN"}
                       F.master1.ReceipEntryToolStripMenuItem.PerformClick()
                       F.Receipt.cbostation.Text = "SERVICE" : F.Receipt.txtincharge.Text = who : F.Receipt.rb1.Checked = True : F.Receipt.txtPayment.Text = "700"
                       F.Receipt.btnPay.PerformClick()
                       F.Receipt.Close()
                       F.master1.PaymentEntryToolStripMenuItem.PerformClick()
                       With F.PaymentEntry
                           .txtpurpose.Text = "PETTY CASH" : .txtincharge.Text = who : .cbopay.Text = "Self" : .rb1.Checked = True
                           .cbobank.Text = "SBI" : .cbobranch.Text = "TVM" : .cboaccno.Text = "1111" : .txtamt.Text = "300"
                           .btnsave.PerformClick()
                           .Close()
                       End With
                   Next
                   Menu(F.master1.ReceiptReportToolStripMenuItem)
                   With F.ReceiptEntryReport
                       .cboPurpose.SelectedIndex = 0
                       ' A window from yesterday to tomorrow always holds today's entries.
                       .dtpFrom.Value = Today.AddDays(-1) : .dtpTo.Value = Today.AddDays(1)
                       ' Blank cells are dropped and the names sorted, so the check depends
                       ' neither on row order nor on rows without a person.
                       Assert.Equal({"KUMAR", "RAJAN"}, Shown(.dgv1, "colincharge").Where(Function(x) x <> "").OrderBy(Function(x) x).ToArray())
                       .Button1.PerformClick()
                       Assert.True(F.PrintPriview.Visible)
                       F.PrintPriview.Close()
                       ' With the start moved to the day after tomorrow, the period holds no
                       ' receipts, so printing must be refused.
                       .dtpFrom.Value = Today.AddDays(2)
                       .Button1.PerformClick()
                       Assert.Contains("No Records to Print", Ui.Messages)
                       .Close()
                   End With
                   Menu(F.master1.PaymentReportToolStripMenuItem)
                   With F.paymentreport
                       .cbxPurpose.SelectedIndex = 0
                       .dtpFrom.Value = Today.AddDays(-1) : .dtpTo.Value = Today.AddDays(1)
                       .btnSearch.PerformClick()
                       ' Only the two names are counted, since the grid may hold other payments of
                       ' the period.
                       Assert.Equal(2, Shown(.dgv1, "colincharge").Count(Function(x) x = "KUMAR" Or x = "RAJAN"))
                       .btnprint.PerformClick()
                       .Close()
                   End With
                   Assert.True(F.PrintPriview.Visible)
                   F.PrintPriview.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Returns a two-machine purchase, then finds the return in the purchase return list, selects
    ''' it and prints. The details form must list both serials, and custmachine must be shown.
    ''' </summary>
    <Fact>
    Public Sub PurchaseReturnListShowsTheReturnAndItsMachines()
        Buy("RL1", "RL-1", "RL-2")
        Dim pno = CStr(Scalar("select max(purchaseno) from mechine_purchase_master"))
        Act(Sub()
                   Menu(F.master1.PurchaseReturnToolStripMenuItem)
                   With F.PurchaseReturn
                       .txtno.Text = pno
                       ' Here the form's own txtno_KeyDown handler is called through reflection,
                       ' with the text box as sender and an Enter key, which loads the purchase
                       ' before the return.
                       .GetType().GetMethod("txtno_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.PurchaseReturn, {.txtno, New KeyEventArgs(Keys.Enter)})
                       .btnReturn.PerformClick()
                       .Close()
                   End With
                   Menu(F.master1.PurchaseReturnListToolStripMenuItem)
                   With F.Btnprnt
                       .dtp1.Value = Today.AddDays(-1) : .dtp2.Value = Today.AddDays(1)
                       .btnsearch.PerformClick()
                       ' The list shows the purchase number with an "mpu" prefix, so the row is
                       ' found by that text.
                       Click(.dgv, RowOf(.dgv, "colpno", "mpu" & pno), "btnselect")
                       .Btnprnt1.PerformClick()
                       .Close()
                   End With
                   Assert.Equal({"RL-1", "RL-2"}, Shown(F.purchaseReturnDetails.dgv, "colSlno").OrderBy(Function(x) x).ToArray())
                   F.purchaseReturnDetails.Close()
                   Assert.True(F.custmachine.Visible)
                   F.custmachine.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Two manufacturing batches dated today, each with a quantity of 2, are inserted straight into
    ''' the table. The report for a window around today must list both and print.
    ''' </summary>
    <Fact>
    Public Sub ManufacturedStockReportListsTheBatchesAndPrints()
        For Each m In {"MF1", "MF2"}
            Exec("insert into MANUFACTURINGMASTER(Mid,mdate,machinecode,productcode,machinename,model,Capacity,Qty,status) values('" & m & "','" & Today.ToString("yyyy-MM-dd") & "','USHAXL200','P1','USHA','XL200','30 KG',2,0)")
        Next
        Act(Sub()
                   Menu(F.master1.ManufacturedStockReportToolStripMenuItem)
                   With F.ManufacturedStockReport
                       .dtpFrom.Value = Today.AddDays(-1) : .dtpTo.Value = Today.AddDays(1)
                       ' Only codes starting with MF are compared, so batches left by other tests
                       ' do not change the result.
                       Assert.Equal({"MF1", "MF2"}, Shown(.dgv, "colBatchCode").Where(Function(x) x.StartsWith("MF")).OrderBy(Function(x) x).ToArray())
                       .Btnprnt.PerformClick()
                       .Close()
                   End With
                   Assert.True(F.manufacturedprint.Visible)
                   F.manufacturedprint.Close()
               End Sub)
    End Sub
    ''' <summary>
    ''' Sells two machines through the OFFICE executive. An empty period must refuse to print, while
    ''' a period around today must list both serials and print.
    ''' </summary>
    <Fact>
    Public Sub SalesExecutiveReportListsTheSalesAndPrints()
        Buy("SX1", "SX-1", "SX-2")
        Sell("OMANA", "10000", "SX-1")
        Sell("PAULY", "10000", "SX-2")
        Act(Sub()
                Menu(F.master1.SalesToolStripMenuItem)
                With F.salesexecutivereport
                    .cboexecutive.SelectedItem = "OFFICE"
                    ' The start is after the end, so no sale falls in the period and printing is
                    ' refused.
                    .dtpFrom.Value = Today.AddDays(1) : .dtpTo.Value = Today.AddDays(-1)
                    .btnPrint.PerformClick()
                    Assert.Contains("No records to Print", Ui.Messages)
                    ' No search button is pressed after the dates are set back; the grid is
                    ' expected to follow the date pickers.
                    .dtpFrom.Value = Today.AddDays(-1) : .dtpTo.Value = Today.AddDays(1)
                    Assert.Contains("SX-1", Shown(.dgv, "colslno"))
                    Assert.Contains("SX-2", Shown(.dgv, "colslno"))
                    .btnPrint.PerformClick()
                    .Close()
                End With
                Assert.True(F.PrintPriview.Visible)
                F.PrintPriview.Close()
            End Sub)
    End Sub

    ''' <summary>
    ''' For two customers, a complaint is made and a completed service of 300 is inserted against
    ''' it. The service work report must list both for a window around today and refuse to print
    ''' once the start is moved past today.
    ''' </summary>
    <Fact>
    Public Sub ServiceWorkReportListsTheCompletedServices()
        For Each c In {"QUEEN", "ROSE"}
            Complaint(c, c & "-1")
            ' The highest complaint number of the customer is taken as the one just entered.
            Dim cno = CStr(Scalar("select max(cno) from complaint_records where custname='" & c & "'"))
            ' The service row is linked by complaint number and by receipt number R-QUEEN or
            ' R-ROSE; the servicemaster row uses the same receipt number, with an incentive of 10.
            Exec("insert into service_details(cno,receiptno,engname,completed,servicedate,sparesreplaced,servicetype,sparecost,servicecharge,verificationfee,totamt,status) values('" & cno & "','R-" & c & "','OFFICE','yes','" & Today.ToString("yyyy-MM-dd") & "','NONE','Paid',0,300,0,300,0)")
            Exec("insert into servicemaster(receiptno,incentive) values('R-" & c & "',10)")
        Next
        Act(Sub()
                Menu(F.master1.ServiceToolStripMenuItem)
                With F.serviceworkreport
                    .dtpFromdate.Value = Today.AddDays(-1) : .dtpTodate.Value = Today.AddDays(1)
                    .cboengineer.SelectedIndex = 0
                    .bntSearch.PerformClick()
                    Assert.Contains("QUEEN", Shown(.dgviewdetails, "col"))
                    Assert.Contains("ROSE", Shown(.dgviewdetails, "col"))
                    .dtpFromdate.Value = Today.AddDays(2)
                    .btnPrint.PerformClick()
                    Assert.Contains("No Records to Print", Ui.Messages)
                    .Close()
                End With
            End Sub)
    End Sub

    ''' <summary>
    ''' Searching "SU" must find both customers and the list must print. The machine history must
    ''' refuse an empty serial, and for CU-2 it must show SUNIL TRADERS, sold by OFFICE.
    ''' </summary>
    <Fact>
    Public Sub CustomersAreSearchedAndAMachinesHistoryShown()
        Buy("CU1", "CU-1", "CU-2")
        Sell("SUMA STORES", "10000", "CU-1")
        Sell("SUNIL TRADERS", "10000", "CU-2")
        Act(Sub()
                Menu(F.master1.CustomersListToolStripMenuItem1)
                With F.customersearching
                    .txtcname.Text = "SU"
                    ' Distinct is taken because one customer may fill several rows of the grid.
                    Assert.Equal({"SUMA STORES", "SUNIL TRADERS"}, Shown(.dgviewmachine, "colcustc").Distinct().OrderBy(Function(x) x).ToArray())
                    .Btnprnt.PerformClick()
                    .Close()
                End With
                Assert.True(F.customerlist.Visible)
                F.customerlist.Close()
                Menu(F.master1.MachineHistoryToolStripMenuItem)
                With F.customerhistory
                    .btnsearch.PerformClick()
                    Assert.Contains("Please select a machine Slno", Ui.Messages)
                    .txtmeslno.Text = "CU-2"
                    .btnsearch.PerformClick()
                    Assert.Equal("SUNIL TRADERS", .txtName.Text)
                    Assert.Equal("OFFICE", Shown(.dgvsales, "colexecutive").Single())
                    .Close()
                End With
            End Sub)
    End Sub

    ''' <summary>
    ''' The dealer register refuses to print before a period is chosen. For a window around today it
    ''' must count at least this test's two purchases and one sale, and its balance must equal the
    ''' total less the sold total. The manufacturer register gives the same refusal, and the repair
    ''' register only has to search.
    ''' </summary>
    <Fact>
    Public Sub DealerRegisterCountsThePeriodsPurchasesAndSales()
        Buy("DR1", "DR-1", "DR-2")
        Sell("TOMY", "10000", "DR-1")
        Act(Sub()
                Menu(F.master1.DealerRegisterToolStripMenuItem)
                With F.Dealer_Register
                    .btnprint.PerformClick()
                    Assert.Contains("Please select Three month period", Ui.Messages)
                    .dtpfrom.Value = Today.AddDays(-1) : .dtpto.Value = Today.AddDays(1)
                    .btnsearch.PerformClick()
                    Dim row = .dgv.Rows(0)
                    ' At least, not exactly, because purchases and sales from other tests on the
                    ' same day fall in the same period.
                    Assert.True(CDbl(row.Cells("cols_stock").Value) >= 2)
                    Assert.True(CDbl(row.Cells("colsoldstock").Value) >= 1)
                    ' For example, a total of 5 with 1 sold must show a balance of 4.
                    Assert.Equal(CDbl(row.Cells("coltot").Value) - CDbl(row.Cells("coltotalsold").Value), CDbl(row.Cells("colbal").Value))
                    .btnprint.PerformClick()
                    .Close()
                End With
                Menu(F.master1.ManufacturerRegisterToolStripMenuItem)
                F.manufacturer_Register.btnprint.PerformClick()
                Assert.Contains("Please select Three month period", Ui.Messages)
                F.manufacturer_Register.Close()
                Menu(F.master1.RepairRegisterToolStripMenuItem)
                F.Repair_Register.btnsearch.PerformClick()
                F.Repair_Register.Close()
            End Sub)
    End Sub

    ''' <summary>
    ''' For a window around today, a sold machine must show its profit and an unsold one a sold
    ''' quantity of 0, and a stock row dated 2001 must be left out.
    ''' </summary>
    <Fact>
    Public Sub StatusReportShowsThePeriodsPurchasesAgainstTheSales()
        Buy("SP1", "SP-1", "SP-2")
        Sell("UMA", "10000", "SP-1")
        ' Inserted straight into machine_stock with a purchase date in 2001, outside the window;
        ' it is deleted after the check.
        Exec("insert into machine_stock(company,model,meslno,pdate,p_price,s_price,status,soldstatus) values('USHA','XL200','SP-OLD','2001-05-01',8000,10000,0,0)")
        Act(Sub()
                Menu(F.master1.StatusReportToolStripMenuItem)
                With F.StatusReport
                    .dtp1.Value = Today.AddDays(-1) : .dtp2.Value = Today.AddDays(1)
                    .btnsearch.PerformClick()
                    Dim sold = .dgv.Rows(RowOf(.dgv, "colmeslno", "SP-1"))
                    ' Sold through Sell at 10000, SP-1 must show a profit of 2000.
                    Assert.Equal(2000.0, CDbl(sold.Cells("colprofit").Value))
                    Assert.Equal(0.0, CDbl(.dgv.Rows(RowOf(.dgv, "colmeslno", "SP-2")).Cells("colsqty").Value))
                    Assert.DoesNotContain("SP-OLD", Shown(.dgv, "colmeslno"))
                    .Close()
                End With
            End Sub)
        Exec("delete from machine_stock where meslno='SP-OLD'")
    End Sub

    ''' <summary>
    ''' A full return of VIJI's sale must appear in the sales return list under that name, and
    ''' printing it must show custmachine.
    ''' </summary>
    <Fact>
    Public Sub SalesReturnListShowsTheReturnedSale()
        Buy("RT1", "RT-1")
        Sell("VIJI", "10000", "RT-1")
        ' The highest live invoice of VIJI is taken as the one Sell just made.
        Dim inv = CStr(Scalar("select max(invoiceno) from machine_sale_master where status=0 and customer='VIJI'"))
        Act(Sub()
                Menu(F.master1.SalesReturnToolStripMenuItem)
                With F.MachineSalesReturn
                    .txtInvoiceNo.Text = inv
                    .btnSearch.PerformClick()
                    ' The whole 10000 is returned.
                    .txtretamt.Text = "10000"
                    .btnReturn.PerformClick()
                    .Close()
                End With
                Menu(F.master1.SalesReturnListToolStripMenuItem)
                With F.SalesReturnList
                    .dtp1.Value = Today.AddDays(-1) : .dtp2.Value = Today.AddDays(1)
                    .btnsearch.PerformClick()
                    Assert.Contains("VIJI", Shown(.dgv, "coldealer"))
                    .Btnprnt.PerformClick()
                    .Close()
                End With
                Assert.True(F.custmachine.Visible)
                F.custmachine.Close()
            End Sub)
    End Sub
End Class
