''' <summary>
''' Machine and spares purchase and sales, each job opened from its menu in the
''' jobs company (JobsTest): purchase entry with and without serial numbers, purchase return, sales entry with GST and
''' with the Form 8 invoice, sales return, DC accounts, spares purchase and spares sales.
''' </summary>
<Collection("program")>
Public Class PurchaseSalesTests
    Inherits JobsTest

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so this constructor runs before
    ''' each test here; the spares tests call Jobs again with spares:=True at their start.
    ''' </summary>
    Public Sub New()
        Jobs()
    End Sub

    ''' <summary>
    ''' Reads a single SQL value as a number. A missing result or a database NULL counts as 0, so a
    ''' sum over no rows compares as 0 instead of failing in CDbl. Any other value goes through
    ''' CDbl, so counts come back as Double, which is why the assertions compare against 2.0 or 0.0.
    ''' </summary>
    Private Shared Function Num(sql As String) As Double
        Dim o = Scalar(sql)
        If o Is Nothing OrElse IsDBNull(o) Then Return 0
        Return CDbl(o)
    End Function

    ''' <summary>The GST switch of the company (companymaster.gst_status); no form a user reaches writes it.</summary>
    Private Shared Sub Gst(yes As Boolean)
        ' The update has no where clause, so it sets every company row. The tests that switch GST
        ' on set it back to NO in a Finally block, so later tests run with GST off even when an
        ' assertion fails.
        Exec("update companymaster set gst_status='" & If(yes, "YES", "NO") & "'")
    End Sub

    ''' <summary>Company Settings as the user sets them: purchase without serial numbers, bill type.</summary>
    Private Shared Sub Settings(withoutSlNo As Boolean, Optional billtype As String = "NO")
        ' The form is shown, filled, submitted and closed in one go, so the setting is stored
        ' before the next menu is opened. "TRUE" in cmbSlNO is the without-serial-numbers mode:
        ' the test that calls Settings(True) then finds machinepurchaseentryvb open.
        With F.CompanySettings
            .Show()
            .cmbSlNO.Text = If(withoutSlNo, "TRUE", "FALSE")
            .cbobilltype.Text = billtype
            .btnSubmit.PerformClick()
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Buys two serial-numbered machines at 8000 each and pays 5000 in cash, then reloads the
    ''' purchase by its number and changes the payment to a 5000 cheque. Cash in hand must drop by
    ''' 5000 after the save and return to its start after the modify. The cheque must be recorded
    ''' once, and both machines must still be in stock, so the modify must neither duplicate nor
    ''' drop stock rows.
    ''' </summary>
    <Fact>
    Public Sub PurchaseWithSerialNumbersIsSavedSearchedAndModified()
        ' Read before anything is saved, so the cash checks below measure only this test's
        ' movements.
        Dim cash0 As Double = Num("select cashinhand from cashstatus")
        Dim pno As String = ""
        Ui.Run(Sub()
                   Menu(F.master1.EntryToolStripMenuItem)
                   With F.machinepurchaseentryvbOld
                       ' The purchase number shown on the new form is kept for the search after
                       ' the save.
                       pno = .lblPNo.Text
                       .txtInvoiceNo.Text = "P19" : .txtDistributer.Text = "ACME SCALES" : .txtplace.Text = "KOCHI"
                       .txtSalesman.Text = "ROAD" : .txtRemarks.Text = "NA"
                       ' Each serial becomes its own grid line with the same company, model,
                       ' prices and taxes.
                       For Each sl In {"P19-1", "P19-2"}
                           .cbocompany.Text = "USHA" : .cbomodel.Text = "XL200" : .txtSLNo.Text = sl
                           .txtPPrice.Text = "8000" : .txttax.Text = "18" : .txtSPrice.Text = "10000" : .txtStax.Text = "18"
                           Idle() : .btnAdd.PerformClick()
                       Next
                       ' rb1 with txtPAmt is the cash payment, as the check below shows: cash
                       ' falls by exactly the 5000 typed here.
                       .rb1.Checked = True
                       .txtPAmt.Text = "5000"
                       Idle() : .btnPurchase.PerformClick()
                       Assert.Contains("Purchase Entered sucessfully to the database", Ui.Messages)
                   End With
               End Sub)
        ' Both serials must be in machine_stock with status and soldstatus 0, the soldstatus that
        ' the sale tests later expect to become 1.
        Assert.Equal(2.0, Num("select count(*) from machine_stock where status=0 and soldstatus=0 and meslno in ('P19-1','P19-2')"))
        Assert.Equal(cash0 - 5000, Num("select cashinhand from cashstatus"))
        Ui.Run(Sub()
                   With F.machinepurchaseentryvbOld
                       Idle()
                       .txtsearch.Text = pno
                       .btnsearch.PerformClick()
                       Assert.Equal("P19", .txtInvoiceNo.Text)
                       ' rb2 pays by cheque from the SBI/TVM/1111 account instead. After the
                       ' modify, the 5000 cash paid earlier must be back in cash in hand (cash0),
                       ' and a single live cheque row C1901 must exist.
                       .rb2.Checked = True
                       .cbobank.Text = "SBI" : .cbobranch.Text = "TVM" : .cboaccno.Text = "1111"
                       .txtcno.Text = "C1901" : .txtchamt.Text = "5000"
                       Idle() : .btnmodify.PerformClick()
                       Assert.Contains("Purchase modified sucessfully to the database", Ui.Messages)
                       .Close()
                   End With
               End Sub)
        Assert.Equal(cash0, Num("select cashinhand from cashstatus"))
        Assert.Equal(1.0, Num("select count(*) from bank_detailsnew where status=0 and chno='C1901'"))
        ' soldstatus is not filtered here; the check is only that the modify left exactly two live
        ' rows for the two serials.
        Assert.Equal(2.0, Num("select count(*) from machine_stock where status=0 and meslno in ('P19-1','P19-2')"))
    End Sub

    ''' <summary>
    ''' Switches Company Settings to purchase without serial numbers, so the menu opens
    ''' machinepurchaseentryvb, where a quantity replaces the serial box. The purchase is searched
    ''' again and its cash paid changed from 2000 to 3000. A quantity of 2 must still add only two
    ''' live rows to machine_stock.
    ''' </summary>
    <Fact>
    Public Sub PurchaseWithoutSerialNumbersMakesTheQuantityInStock()
        ' Counted across all machines, because this mode takes no serials to filter by; the final
        ' check compares against this total plus 2.
        Dim before As Double = Num("select count(*) from machine_stock where status=0")
        Ui.Run(Sub()
                   Settings(True)
                   Menu(F.master1.EntryToolStripMenuItem)
                   With F.machinepurchaseentryvb
                       Assert.True(.Visible)
                       Dim pno = .lblPNo.Text
                       .txtInvoiceNo.Text = "Q19" : .txtDistributer.Text = "ACME SCALES" : .txtplace.Text = "KOCHI"
                       .txtSalesman.Text = "ROAD" : .txtRemarks.Text = "NA"
                       .cbocompany.Text = "USHA" : .cbomodel.Text = "XL200" : .txtQty.Text = "2"
                       .txtPPrice.Text = "7000" : .txttax.Text = "18" : .txtSPrice.Text = "9000" : .txtStax.Text = "18"
                       Idle() : .btnAdd.PerformClick()
                       ' One add with a quantity of 2 is expected to leave three grid rows, and
                       ' the same count must come back when the purchase is searched again.
                       Assert.Equal(3, .dgv.Rows.Count)
                       .rb1.Checked = True
                       .txtPAmt.Text = "2000"
                       Idle() : .btnPurchase.PerformClick()
                       Assert.Contains("Purchase Entered sucessfully to the database", Ui.Messages)
                       Idle()
                       .txtsearch.Text = pno
                       .btnsearch.PerformClick()
                       Assert.Equal("Q19", .txtInvoiceNo.Text)
                       Assert.Equal(3, .dgv.Rows.Count)
                       .txtPAmt.Text = "3000"
                       Idle() : .btnmodify.PerformClick()
                       Assert.Contains("Purchase modified sucessfully to the database", Ui.Messages)
                       .Close()
                   End With
                   ' Put back to serial-number mode inside the same run, so the other tests, which
                   ' fill serial numbers, see the setting they expect.
                   Settings(False)
               End Sub)
        Assert.Equal(before + 2, Num("select count(*) from machine_stock where status=0"))
    End Sub

    ''' <summary>
    ''' Buys two machines, returns the newest purchase and checks that neither serial is left live
    ''' in machine_stock.
    ''' </summary>
    <Fact>
    Public Sub PurchaseReturnTakesTheMachinesOutOfStock()
        Buy("P22", "P22-1", "P22-2")
        ' The highest purchase number is taken as the one just made by Buy. Num returns a Double,
        ' and ToString writes a whole value such as 12 as "12" for the text box.
        Dim pno As String = Num("select max(purchaseno) from mechine_purchase_master").ToString
        Ui.Run(Sub()
                   Menu(F.master1.PurchaseReturnToolStripMenuItem)
                   With F.PurchaseReturn
                       .txtno.Text = pno
                       ' Enter in txtno loads the purchase. OnKeyDown is protected on Control, so
                       ' it is called through reflection with an Enter KeyEventArgs, which raises
                       ' the box's KeyDown event as a real key press would. Return is pressed only
                       ' after this, since it acts on the loaded purchase.
                       GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(.txtno, {New KeyEventArgs(Keys.Enter)})
                       Idle() : .btnReturn.PerformClick()
                       Assert.Contains("Purchase returned", Ui.Messages)
                       .Close()
                   End With
               End Sub)
        Assert.Equal(0.0, Num("select count(*) from machine_stock where status=0 and meslno in ('P22-1','P22-2')"))
    End Sub

    ''' <summary>Fills the sales entry with a customer, the serials and the cash paid.</summary>
    Private Shared Sub FillSale(saletype As String, paid As String, ParamArray serials() As String)
        ' An empty rate makes FillGstSale leave the CGST and SGST boxes as they are.
        FillGstSale(saletype, paid, "", serials)
    End Sub

    ''' <summary>As FillSale, with the CGST and SGST rate of each machine (the GST bill).</summary>
    Private Shared Sub FillGstSale(saletype As String, paid As String, gstrate As String, ParamArray serials() As String)
        ' Only fills the form; the caller presses Submit. A test can therefore change fields, such
        ' as the freight, or remove a line before saving.
        With F.machinesalesentry
            Idle()
            .cboSaleType.Text = saletype : .txtName.Text = "RAVI STORES" : .txtaddress.Text = "MARKET ROAD"
            .txtplace.Text = "KOLLAM" : .txtPhone.Text = "9847111111" : .cboexecutive.Text = "OFFICE"
            ' Each serial is added as one grid line of a USHA XL200 at 10000. A serial not in
            ' stock is refused at the add, as the NOSUCH-9 case expects an invalid-model message.
            For Each sl In serials
                .cboCompany.Text = "USHA" : .cboModel.Text = "XL200" : .cbomeslno.Text = sl : .txtPrice.Text = "10000"
                ' The single-line If covers both assignments, so both rates are set only when a
                ' rate is given.
                If gstrate <> "" Then .txtcgst.Text = gstrate : .txtsgst.Text = gstrate
                Idle() : .btnAdd.PerformClick()
            Next
            .cbomode.SelectedIndex = 1
            .rb1.Checked = True
            .txtPaidAmt.Text = paid
        End With
    End Sub

    ''' <summary>
    ''' With GST on, checks three refusals: no customer, an unknown serial and nothing added. It
    ''' then saves two one-machine sales from the same form, the second after Clear. Each pays
    ''' 11800: 10000 plus CGST and SGST at 9%, 900 each. The invoices must differ and both machines
    ''' must be sold. Cash must rise by 2 x 11800 = 23600, and the GST bill printed after the first
    ''' sale must list only that sale.
    ''' </summary>
    <Fact>
    Public Sub SaleWithGstIsSavedAndPrintedAndWrongBillsAreRefused()
        Buy("P41", "S41-1", "S41-2")
        Gst(True)
        Dim cash0 As Double = Num("select cashinhand from cashstatus")
        Dim inv As String = "", inv2 As String = ""
        ' The Finally turns GST off again even if an assertion inside the run fails, so later
        ' tests do not see a GST company.
        Try
            Ui.Run(Sub()
                       ' Serial-number mode is set because the sale picks its machines by serial.
                       Settings(False)
                       Menu(F.master1.ToolStripMenuItem2)
                       With F.machinesalesentry
                           ' Submit on the empty form must be refused with the customer-name
                           ' message before anything else is checked.
                           .btnSubmit.PerformClick()
                           Assert.Contains("Please enter customer name /shop name !", Ui.Messages)
                           ' NOSUCH-9 is not in stock, so the add is refused and the grid stays
                           ' empty. That is what makes the next Submit report that no machine was
                           ' added.
                           FillSale("Domestic", "0", "NOSUCH-9")
                           Assert.Contains("Invalid machine model", Ui.Messages)
                           Idle() : .btnSubmit.PerformClick()
                           Assert.Contains("Please Add a mechine for Sale !", Ui.Messages)
                           Ui.ClearMessages()
                           FillGstSale("Domestic", "11800", "9", "S41-1")
                           ' Read before Submit, because the number shown is the invoice of the
                           ' sale being entered; it is used afterwards to find the saved sale.
                           inv = .txtInvoiceNo.Text
                           Idle() : .btnSubmit.PerformClick()
                           Assert.Contains("Sales added successfully to the database", Ui.Messages)
                           ' Printing here opens gstbill, which is checked after the form closes;
                           ' the second sale below must not change what that report shows.
                           Idle() : .btnprint.PerformClick()
                           ' A second sale in the same opening of the form, after Clear.
                           Idle() : .btnclear.PerformClick()
                           Ui.ClearMessages()
                           FillGstSale("Domestic", "11800", "9", "S41-2")
                           ' The invoice number after Clear must be a new one; the checks after
                           ' the run require it to differ from the first, with both saved.
                           inv2 = .txtInvoiceNo.Text
                           Idle() : .btnSubmit.PerformClick()
                           Assert.Contains("Sales added successfully to the database", Ui.Messages)
                           .Close()
                       End With
                       Assert.True(F.gstbill.Visible)
                       Dim v = F.gstbill.CrystalReportViewer1
                       ' The report must hold only S41-1, priced 10000, with a CGST amount of 900
                       ' (9% of 10000). Val turns the report's text values into numbers for the
                       ' comparison.
                       Assert.Equal({"S41-1"}, PrintsAndTaxTests.Report(v, "meslno"))
                       Assert.Equal({10000.0}, PrintsAndTaxTests.Report(v, "price").Select(Function(x) Val(x)))
                       Assert.Equal({900.0}, PrintsAndTaxTests.Report(v, "cgstamt").Select(Function(x) Val(x)))
                       F.gstbill.Close()
                   End Sub)
        Finally
            Gst(False)
        End Try
        Assert.Equal(1.0, Num("select count(*) from machine_sale_master where status=0 and invoiceno='" & inv & "'"))
        Assert.NotEqual(inv, inv2)
        Assert.Equal(1.0, Num("select count(*) from machine_sale_master where status=0 and invoiceno='" & inv2 & "'"))
        Assert.Equal(1.0, Num("select count(*) from machine_stock where meslno='S41-1' and soldstatus=1"))
        Assert.Equal(1.0, Num("select count(*) from machine_stock where meslno='S41-2' and soldstatus=1"))
        ' cash0 was read after Buy, so only the two sales count: 11800 + 11800 = 23600.
        Assert.Equal(cash0 + 23600, Num("select cashinhand from cashstatus"))
        ' A Form 8 bill row is expected for the first invoice even though the company was in GST
        ' mode.
        Assert.Equal(1.0, Num("select count(*) from form8bilmaster where invoiceno='" & inv & "'"))
    End Sub

    ''' <summary>
    ''' Adds two machines, sets a freight of 500 and removes the second line. The grand total must
    ''' be recomputed with the freight kept: old balance + remaining total + 500. With nothing paid,
    ''' the balance must equal the grand total.
    ''' </summary>
    <Fact>
    Public Sub RemovingALineKeepsTheFreightInTheGrandTotal()
        Buy("P41R", "R41-1", "R41-2")
        Ui.Run(Sub()
                   Menu(F.master1.ToolStripMenuItem2)
                   With F.machinesalesentry
                       FillSale("Domestic", "0", "R41-1", "R41-2")
                       .txtFright.Text = "500"
                       ' Clicks the btnRemove cell of the row whose serial is R41-2, found by its
                       ' value rather than by its position.
                       Idle() : Click(.dgv, RowOf(.dgv, "colSlno", "R41-2"), "btnRemove")
                       Assert.Equal({"R41-1"}, Shown(.dgv, "colSlno"))
                       ' For example, an old balance of 0 and a remaining total of 10000 must give
                       ' a grand total of 10500.
                       Assert.Equal(Val(.txtoldbalance.Text) + Val(.txtTotal.Text) + 500, Val(.txtGtot.Text))
                       Assert.Equal(Val(.txtGtot.Text), Val(.txtBalAmt.Text))
                       ' Closed without submitting, so nothing of this sale is saved.
                       .Close()
                   End With
               End Sub)
    End Sub

    ''' <summary>
    ''' Sets the company's state and sales native place to TAMIL NADU and checks that the sales
    ''' entry opens as a Local sale in that state, with the tax labelled CGST. The old values are
    ''' restored afterwards.
    ''' </summary>
    <Fact>
    Public Sub LocalSaleTakesTheStateOfACompanyOutsideKerala()
        ' Both values are read before the change, so the Finally can restore them, a database NULL
        ' included.
        Dim st = Scalar("select state from companymaster where status=0")
        Dim sn = Scalar("select salesnativeplace from companymaster where status=0")
        Exec("update companymaster set state='TAMIL NADU', salesnativeplace='TAMIL NADU' where status=0")
        Try
            Ui.Run(Sub()
                       Menu(F.master1.ToolStripMenuItem2)
                       With F.machinesalesentry
                           ' With the state and the sales native place set to the same value, the
                           ' choice must open as Local and the state box must show that state.
                           Assert.Equal("Local", .cmbchoice.Text)
                           Assert.Equal("TAMIL NADU", .cmbstate.Text)
                           ' Within the company's state the tax is split into CGST and SGST.
                           Assert.Equal("CGST %", .Label28.Text)
                           .Close()
                       End With
                   End Sub)
        Finally
            ' A NULL read earlier is written back as the SQL keyword null, and any other value is
            ' quoted, so the row returns to what it held.
            Exec("update companymaster set state=" & If(IsDBNull(st), "null", "'" & CStr(st) & "'") & ", salesnativeplace=" & If(IsDBNull(sn), "null", "'" & CStr(sn) & "'") & " where status=0")
        End Try
    End Sub

    ''' <summary>
    ''' Sells one machine for 5000 in cash and prints it, then returns the sale by its invoice
    ''' number. The machine must no longer be sold, the sale row must have status 1, and cash in
    ''' hand must fall by the 5000 paid.
    ''' </summary>
    <Fact>
    Public Sub SalesReturnBringsTheMachineBackAndTheCashOut()
        Buy("P46", "S46-1")
        Dim inv As String = ""
        Ui.Run(Sub()
                   Menu(F.master1.ToolStripMenuItem2)
                   With F.machinesalesentry
                       FillSale("Domestic", "5000", "S46-1")
                       inv = .txtInvoiceNo.Text
                       Idle() : .btnSubmit.PerformClick()
                       Assert.Contains("Sales added successfully to the database", Ui.Messages)
                       ' Without GST the bill prints on the Form 8 or Form 8B layout.
                       Idle() : .btnprint.PerformClick()
                       Assert.True(F.PrintWithOutBranch8Lazer.Visible Or F.PrintWithOurBranch8bLazer.Visible)
                       .Close()
                   End With
               End Sub)
        Assert.Equal(1.0, Num("select count(*) from machine_stock where meslno='S46-1' and soldstatus=1"))
        ' Read after the sale, so the check below measures only the return: 5000 paid back out.
        Dim cash0 As Double = Num("select cashinhand from cashstatus")
        Ui.Run(Sub()
                   Menu(F.master1.SalesReturnToolStripMenuItem)
                   With F.MachineSalesReturn
                       .txtInvoiceNo.Text = inv
                       .btnSearch.PerformClick()
                       ' The search must find the invoice's single machine, and the return amount
                       ' must default to the 5000 paid.
                       Assert.Equal(1, .dgv.Rows.Count)
                       Assert.Equal("5000", .txtretamt.Text)
                       Idle() : .btnReturn.PerformClick()
                       Assert.Contains("Sales returned", Ui.Messages)
                       .Close()
                   End With
               End Sub)
        Assert.Equal(0.0, Num("select count(*) from machine_stock where meslno='S46-1' and soldstatus=1"))
        ' The return keeps the sale row and sets its status to 1; the sale tests count status=0
        ' rows as live sales.
        Assert.Equal(1.0, Num("select count(*) from machine_sale_master where status=1 and invoiceno='" & inv & "'"))
        Assert.Equal(cash0 - 5000, Num("select cashinhand from cashstatus"))
    End Sub

    ''' <summary>
    ''' Enters a DC sale of two machines with 2500 paid, then opens DC Accounts for that invoice. It
    ''' expects two machine rows, the first being D45-1, and a total of 2500 counted once. There
    ''' must be one live row in dcqueuemaster, and both machines must be sold.
    ''' </summary>
    <Fact>
    Public Sub DcIsEnteredAndAccounted()
        Buy("P45", "D45-1", "D45-2")
        Dim inv As String = ""
        Ui.Run(Sub()
                   Menu(F.master1.ToolStripMenuItem2)
                   With F.machinesalesentry
                       FillSale("DC", "2500", "D45-1", "D45-2")
                       inv = .txtInvoiceNo.Text
                       Idle() : .btnSubmit.PerformClick()
                       Assert.Contains("Sales added successfully to the database", Ui.Messages)
                       .Close()
                   End With
                   Menu(F.master1.DcAccountsToolStripMenuItem)
                   With F.dcaccounts
                       ' Typing the invoice fills the grid; no search button is pressed.
                       .txtinvoice.Text = inv
                       Assert.Equal(2, .dgv.Rows.Count)
                       ' The first grid row must be D45-1, the first serial added.
                       Assert.Equal("D45-1", .dgv.Rows(0).Cells("colMeslno").Value)
                       ' What was paid, once for the challan, not once per machine.
                       Assert.Equal(2500.0, CDbl(.txttotal.Text))
                       .Close()
                   End With
               End Sub)
        ' One queue row per challan, however many machines it carries.
        Assert.Equal(1.0, Num("select count(*) from dcqueuemaster where status=0 and invoiceno='" & inv & "'"))
        Assert.Equal(2.0, Num("select count(*) from machine_stock where meslno in ('D45-1','D45-2') and soldstatus=1"))
    End Sub

    ''' <summary>Spares WEIGHT and HOOK in the master (category PARTS, subcategory METAL).</summary>
    Private Shared Sub SparesMaster()
        ' Returns early when HOOK is already in the master, so each spares test can call it
        ' without adding the two items twice.
        If Num("select count(*) from sparesmaster where itemname='HOOK'") > 0 Then Return
        Ui.Run(Sub()
                   ' Both items share category, subcategory, prices, tax and HSN code; only the
                   ' name differs.
                   Menu(F.master2.LmoToolStripMenuItem)
                   With F.sparesmaster
                       For Each n In {"WEIGHT", "HOOK"}
                           .txtCategory.Text = "PARTS" : .txtSubCategory.Text = "METAL" : .txtItemname.Text = n
                           .txtPurchaseprice.Text = "100" : .txtSalesprice.Text = "150" : .txtTax.Text = "18" : .txthsn.Text = "7326"
                           Idle() : .bntAdd.PerformClick()
                       Next
                       .Close()
                   End With
               End Sub)
    End Sub

    ''' <summary>Buys 10 of each spare (batch SP1) for cash on the spares purchase entry.</summary>
    Private Shared Sub BuySpares()
        ' Each line is 10 units at 100 with 18% tax, sold at 150 with 18%, so batch SP1 gains 20
        ' units in all. The form is closed here without checking the result; the caller checks for
        ' the success message afterwards.
        Ui.Run(Sub()
                   Menu(F.master2.EntryToolStripMenuItem)
                   With F.SPARESPURCHASEENTRY
                       .txtInvoiceNo.Text = "SP89" : .txtDistributer.Text = "PARTS HOUSE" : .txtplace.Text = "KOCHI"
                       .txtSalesman.Text = "ROAD" : .txtRemarks.Text = "NA"
                       For Each n In {"WEIGHT", "HOOK"}
                           .cmbCategory.Text = "PARTS" : .cmbSubcategory.Text = "METAL" : .cmbItemname.Text = n
                           .txtbcode.Text = "SP1" : .txtQuantity.Text = "10" : .txtup.Text = "100" : .txttax.Text = "18"
                           .txtSalesprice.Text = "150" : .txtSaletax.Text = "18"
                           Idle() : .bntAdd.PerformClick()
                       Next
                       .rb1.Checked = True
                       .txtpaidamount.Text = "1000"
                       Idle() : .btnPurchase.PerformClick()
                       .Close()
                   End With
               End Sub)
    End Sub

    ''' <summary>
    ''' Buys the two spares, then checks the stock, the purchase tax and the sale tax stored on the
    ''' batch. It also checks how the distributer box fills in the GST number when left.
    ''' </summary>
    <Fact>
    Public Sub SparesPurchaseOfTwoItemsIsSaved()
        Jobs(spares:=True)
        SparesMaster()
        ' coalesce makes the first run start from 0 when no SP1 stock exists yet. BuySpares adds
        ' 10 of each of two items, so the total must grow by 20.
        Dim before As Double = Num("select coalesce(sum(quantity),0) from spares_stock where status=0 and batchcode='SP1'")
        BuySpares()
        Assert.Contains("Purchase added successfully to the database", Ui.Messages)
        Assert.Equal(before + 20, Num("select sum(quantity) from spares_stock where status=0 and batchcode='SP1'"))
        ' Tax % 18 in the company's default (single tax box) mode: 10 x 100 x 18% on each line, and the batch's sale tax 18.
        Assert.Equal(360.0, Num("select nettaxamt from spares_purchase_master where purchaseno=(select max(purchaseno) from spares_purchase_master)"))
        Assert.Equal(18.0, Num("select min(stax) from spares_stock where batchcode='SP1' and itemname in ('WEIGHT','HOOK')"))
        ' A known distributer fills in his GST number; a new one after him leaves it blank.
        Exec("update spares_purchase_master set cu_gst='32AAACP1234A1Z5' where distributer='PARTS HOUSE'")
        Ui.Run(Sub()
                   Menu(F.master2.EntryToolStripMenuItem)
                   With F.SPARESPURCHASEENTRY
                       For Each d In {"PARTS HOUSE", "NEW PARTS"}
                           .txtDistributer.Text = d
                           ' Leave is raised through the protected OnLeave, as moving focus away
                           ' would. The known name must fill in its GST number, and the new name
                           ' must clear it, even though the box still holds the number from the
                           ' previous pass.
                           GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(.txtDistributer, {EventArgs.Empty})
                           Assert.Equal(If(d = "NEW PARTS", "", "32AAACP1234A1Z5"), .txtgst.Text)
                       Next
                       .Close()
                   End With
               End Sub)
    End Sub

    ''' <summary>
    ''' In GST mode the spares purchase takes CGST and SGST percentages on each line. Two lines are
    ''' added and the second removed before saving, and the stored CGST and SGST must be those of
    ''' the remaining line only.
    ''' </summary>
    <Fact>
    Public Sub SparesPurchaseWithCgstSgstKeepsTheTaxOfTheLinesLeftAfterARemove()
        Jobs(spares:=True)
        SparesMaster()
        Gst(True)
        Try
            Ui.Run(Sub()
                       Menu(F.master2.EntryToolStripMenuItem)
                       With F.SPARESPURCHASEENTRY
                           .txtInvoiceNo.Text = "SP89G" : .txtDistributer.Text = "GST PARTS" : .txtplace.Text = "KOCHI"
                           .txtSalesman.Text = "ROAD" : .txtRemarks.Text = "NA"
                           For Each n In {"WEIGHT", "HOOK"}
                               .cmbCategory.Text = "PARTS" : .cmbSubcategory.Text = "METAL" : .cmbItemname.Text = n
                               .txtbcode.Text = "SPG" : .txtQuantity.Text = "10" : .txtup.Text = "100"
                               .txtcgstp.Text = "9" : .txtsgstp.Text = "9" : .txtSalesprice.Text = "150" : .txtcgst.Text = "9" : .txtsgst.Text = "9"
                               Idle() : .bntAdd.PerformClick()
                           Next
                           ' Removes grid row 1, the HOOK line added second, so only WEIGHT is
                           ' saved.
                           Idle() : ClickCell(.dgv, "bntremove", 1)
                           .rb1.Checked = True : .txtpaidamount.Text = "1000"
                           Idle() : .btnPurchase.PerformClick()
                           Assert.Contains("Purchase added successfully to the database", Ui.Messages)
                           .Close()
                       End With
                   End Sub)
        Finally
            Gst(False)
        End Try
        ' One line of 10 x 100 is left: CGST and SGST 9% of 1000 each.
        Assert.Equal({90.0, 90.0}, {Num("select cgst from spares_purchase_master where billno='SP89G'"), Num("select sgst from spares_purchase_master where billno='SP89G'")})
    End Sub

    ''' <summary>
    ''' Sells 2 WEIGHT and 2 HOOK from batch SP1, removes the HOOK line, saves with a blank discount
    ''' and prints. It then checks the stock, the detail rows and the printed Form 8B data.
    ''' </summary>
    <Fact>
    Public Sub SparesSaleWithALineRemovedIsSavedAndPrinted()
        Jobs(spares:=True)
        SparesMaster()
        BuySpares()
        ' Read after BuySpares, so the drop checked below comes only from this sale.
        Dim before As Double = Num("select sum(quantity) from spares_stock where status=0 and batchcode='SP1'")
        ' t0 marks the start of the test; only print output written after it is read back below.
        Dim inv As String = "", t0 = DateTime.Now
        Ui.Run(Sub()
                   Settings(False)
                   Menu(F.master2.ToolStripMenuItem2)
                   With F.sparessalesentry
                       inv = .txtInvoiceNo.Text
                       .txtDistributer.Text = "MANI TRADERS" : .txtplace.Text = "KOLLAM"
                       For Each n In {"WEIGHT", "HOOK"}
                           .cmbCategory.Text = "PARTS" : .cmbSubcategory.Text = "METAL" : .cmbItemname.Text = n
                           ' Leaving the item box lists its batches; picking one fills the price and tax.
                           GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(.cmbItemname, {EventArgs.Empty})
                           ' SP1 is the batch BuySpares created.
                           .cbobcode.SelectedItem = "SP1"
                           .txtQuantity.Text = "2"
                           Idle() : .bntAdd.PerformClick()
                       Next
                       ' The HOOK line is removed from the grid again (Remove clears the discount box).
                       Idle() : ClickCell(.dgv, "bntremove", 1)
                       ' The discount box is left blank: the print takes it as no discount.
                       .txtdiscount.Text = ""
                       .rb1.Checked = True
                       .txtpaidamount.Text = "300"
                       ' On this form the sale is saved through btnPurchase too.
                       Idle() : .btnPurchase.PerformClick()
                       Assert.Contains("Sales added successfully to the database", Ui.Messages)
                       Idle() : .btnprint.PerformClick()
                       .Close()
                   End With
               End Sub)
        ' Only the WEIGHT line of 2 remains after the remove, so the batch loses 2 units, not 4.
        Assert.Equal(before - 2, Num("select sum(quantity) from spares_stock where status=0 and batchcode='SP1'"))
        ' The sale lines are stored with the invoice number in the purchaseno column; exactly one
        ' live line must exist.
        Assert.Equal(1.0, Num("select count(*) from spares_sales_details where status=0 and purchaseno='" & inv & "'"))
        ' The Form 8B invoice (rbopt2, the form's default) as PrintToPrinter wrote it: bill, item, quantity, unit price.
        Dim lines = PrintsAndTaxTests.Printed("sparesform8b", t0)
        ' The print is read as tab-separated lines. The header is the line holding an Item_Name
        ' column, and each column index is looked up by name from it.
        Dim head = Array.FindIndex(lines, Function(l) l.Contains(vbTab & "Item_Name" & vbTab))
        Dim c = lines(head).Split(ControlChars.Tab).ToList
        ' Data lines run from the header to the first empty line. Each is rebuilt as bill, item,
        ' quantity and the Val of the unit price, so a printed "150.00" compares as 150. The only
        ' line expected is the invoice number followed by WEIGHT 2 150.
        Assert.Equal({inv & " WEIGHT 2 150"}, lines.Skip(head + 1).TakeWhile(Function(l) l <> "").Select(Function(l) l.Split(ControlChars.Tab)).Select(Function(r) r(c.IndexOf("Bill_No")) & " " & r(c.IndexOf("Item_Name")) & " " & r(c.IndexOf("Qty")) & " " & Val(r(c.IndexOf("Unit_Price")))))
    End Sub
End Class
