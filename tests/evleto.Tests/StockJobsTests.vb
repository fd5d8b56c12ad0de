''' <summary>
''' Machine purchase and stock: price list, purchase return (its refusal), purchase search,
''' stock report, reorder list, stamped stock, stock transfer and its two lists, stamping request report. The machines are
''' bought on the purchase entry form first.
''' </summary>
<Collection("program")>
Public Class StockJobsTests
    Inherits JobsTest
    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so Jobs() runs once before each
    ''' test method below.
    ''' </summary>
    Public Sub New()
        Jobs()
    End Sub

    <Fact>
    Public Sub PriceListShowsTheStockAndPrints()
        ' The first argument is the bill number and the rest are machine serials: the search test
        ' finds "PS2" under colbillno and "PS-2"/"PS-3" under colSlno.
        Buy("PL1", "PL-1", "PL-2")
        Act(Sub()
                   Menu(F.master1.ToolStripMenuItem6)
                   With F.pricelist
                       ' Only the company text is set, with no search click, so the grid must
                       ' already be filled after the text changes for the row lookups below to
                       ' succeed.
                       .cboCompany.Text = "USHA"
                       Assert.True(RowOf(.dgv1, "colSlno", "PL-1") >= 0 And RowOf(.dgv1, "colSlno", "PL-2") >= 0)
                       ' The cell goes through CDbl before ToString, so a cell holding 10000,
                       ' 10000.0 or "10000" all compare as "10000".
                       Assert.Equal("10000", CDbl(.dgv1.Rows(RowOf(.dgv1, "colSlno", "PL-2")).Cells("colsales").Value).ToString)
                       .Btnprnt.PerformClick()
                       .Close()
                   End With
                   ' The report form is checked after the price list closes, which shows that
                   ' printing opened it as a separate form.
                   Assert.True(F.pricelistrpt.Visible)
                   F.pricelistrpt.Close()
               End Sub)
    End Sub

    ''' <summary>The return itself is PurchaseSalesTests.PurchaseReturnTakesTheMachinesOutOfStock; here the form's refusal of an unknown number.</summary>
    <Fact>
    Public Sub PurchaseReturnRefusesAnUnknownNumber()
        Act(Sub()
                   Menu(F.master1.PurchaseReturnToolStripMenuItem)
                   With F.PurchaseReturn
                       .txtno.Text = "999999"
                       ' OnKeyDown is protected on Control, so it is reached by reflection with
                       ' BindingFlags.NonPublic to send an Enter key to txtno; the number lookup
                       ' runs on that key, not on a button.
                       GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(.txtno, {New KeyEventArgs(Keys.Enter)})
                       Assert.Contains("There is no such purchase number", Ui.Messages)
                       .Close()
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseSearchListsTheBillsAndTheirMachines()
        Buy("PS1", "PS-1")
        Buy("PS2", "PS-2", "PS-3")
        Act(Sub()
                   Menu(F.master1.PurchaseListToolStripMenuItem1)
                   With F.machinepurchasesearch
                       ' Yesterday to today covers both bills bought at the start of this test.
                       .dtpFrom.Value = Today.AddDays(-1) : .dtpTo.Value = Today
                       .btnSearch.PerformClick()
                       Dim r = RowOf(.dgv, "colbillno", "PS2")
                       Assert.True(RowOf(.dgv, "colbillno", "PS1") >= 0 And r >= 0)
                       ' Selecting the PS2 row fills dgv1 with that bill's machines only, so PS-1
                       ' must be absent from the next check.
                       Click(.dgv, r, "colSelect")
                       ' The grid's new-row placeholder is skipped and the serials are sorted, so
                       ' the comparison does not depend on row order.
                       Assert.Equal({"PS-2", "PS-3"}, .dgv1.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) CStr(x.Cells("colSlno").Value)).OrderBy(Function(x) x).ToArray())
                       .Btnprnt.PerformClick()
                       .Close()
                   End With
                   ' The print button of the purchase search opens custmachine, which is checked
                   ' and closed once the search form is closed.
                   Assert.True(F.custmachine.Visible)
                   F.custmachine.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub StockReportListsAndPrintsTheMachines()
        Buy("SR1", "SR-1", "SR-2")
        Act(Sub()
                   Menu(F.master1.ReportToolStripMenuItem)
                   With F.StockReport
                       ' The stock report fills its grid only on btnLoad, before the two serials
                       ' are looked up.
                       .btnLoad.PerformClick()
                       Assert.True(RowOf(.dgv1, "colSlno", "SR-1") >= 0 And RowOf(.dgv1, "colSlno", "SR-2") >= 0)
                       .Btnprnt.PerformClick()
                       .Close()
                   End With
                   ' Printing the stock report opens puraccntprint.
                   Assert.True(F.puraccntprint.Visible)
                   F.puraccntprint.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ReorderListShowsModelsAtOrBelowTheQuantity()
        Buy("RO1", "RO-1", "RO-2")
        Act(Sub()
                   Menu(F.master1.ReorderlistToolStripMenuItem)
                   With F.Reorderlist
                       ' An empty quantity is refused with a message before any search runs.
                       .txtreorder.Text = ""
                       .btnsearch.PerformClick()
                       Assert.Contains("Please Enter Reorder Qty", Ui.Messages)
                       ' 1000 is far above any plausible stock count, so XL200 must be listed at
                       ' this level.
                       .txtreorder.Text = "1000"
                       .btnsearch.PerformClick()
                       ' The expected count is read from the table rather than fixed, so the
                       ' assertion holds whatever other unsold XL200 machines (status=0,
                       ' soldstatus=0) are in stock.
                       Dim qty = CInt(Scalar("select count(*) from machine_stock where status=0 and soldstatus=0 and model='XL200'"))
                       Dim r = RowOf(.dgv2, "DataGridViewTextBoxColumn2", "XL200")
                       ' Cells(2) is read by position as the model's stock quantity.
                       Assert.Equal(qty, CInt(.dgv2.Rows(r).Cells(2).Value))
                       ' The two machines bought above keep the XL200 count at 2 or more, which is
                       ' above 1, so the model must drop out of the list.
                       .txtreorder.Text = "1"
                       .btnsearch.PerformClick()
                       Assert.Equal(-1, RowOf(.dgv2, "DataGridViewTextBoxColumn2", "XL200"))
                       .Close()
                   End With
               End Sub)
    End Sub
    <Fact>
    Public Sub StampedStockListsTheStampedMachinesAndPrints()
        Buy("SS1", "SS-1", "SS-2", "SS-3")
        ' Only SS-1 and SS-2 are marked stamped, so SS-3 stays unstamped and must not appear in
        ' the stamped list.
        Exec("update stamping_details set stampstatus=1 where meslno in ('SS-1','SS-2')")
        Act(Sub()
                   Menu(F.master1.StampedStockToolStripMenuItem)
                   With F.stampedstockreport
                       ' Typing the company is enough to fill the grid; no search button is
                       ' pressed.
                       .txtsearchcompany.Text = "USHA"
                       Assert.True(RowOf(.dgv1, "colSlno", "SS-1") >= 0 And RowOf(.dgv1, "colSlno", "SS-2") >= 0)
                       Assert.Equal(-1, RowOf(.dgv1, "colSlno", "SS-3"))
                       .Btnprnt.PerformClick()
                       .Close()
                   End With
                   Assert.True(F.stampprint.Visible)
                   F.stampprint.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub MachinesAreTransferredOutAndListed()
        Buy("ST1", "ST-1", "ST-2")
        Act(Sub()
                   Menu(F.master1.StockTransferToolStripMenuItem)
                   With F.machineStockTransfer
                       ' Submitting an empty form is refused first with the purpose message.
                       .btnSubmit.PerformClick()
                       Assert.Contains("please Enter the Purpose", Ui.Messages)
                       .txtPurpose.Text = "DEMO" : .txtName.Text = "BRANCH KOLLAM"
                       For Each sl In {"ST-1", "ST-2"}
                           ' Each pass fills one line with the same company, model, tax and prices
                           ' and adds it with btnEnter, so both serials go out in one transfer.
                           .cbocompany.Text = "USHA" : .cbomodel.Text = "XL200" : .txtSlno.Text = sl : .txtTax.Text = "18" : .txtPPrice.Text = "8000" : .txtSPrice.Text = "10000"
                           .btnEnter.PerformClick()
                       Next
                       .btnSubmit.PerformClick()
                       Assert.Contains("successfully submitted the details", Ui.Messages)
                       .Close()
                   End With
                   Menu(F.master1.StockTransferReportToolStripMenuItem)
                   With F.MachineStockTransferReport
                       ' The range runs from yesterday to tomorrow so that today's transfer falls
                       ' inside it.
                       .dtp1.Value = Today.AddDays(-1) : .Dtp2.Value = Today.AddDays(1)
                       .btnsearch.PerformClick()
                       Assert.True(RowOf(.dgv, "colMeSlno", "ST-1") >= 0 And RowOf(.dgv, "colMeSlno", "ST-2") >= 0)
                       .Close()
                   End With
                   Menu(F.master1.StockReturnListToolStripMenuItem)
                   ' ST-1 was transferred out, not returned, so the return list must not show it.
                   F.MachineStockReturnReport.btnsearch.PerformClick()
                   Assert.Equal(-1, RowOf(F.MachineStockReturnReport.dgv, "colMeSlno", "ST-1"))
                   F.MachineStockReturnReport.Close()
               End Sub)
        ' After the transfer no row for either serial keeps status=0 in machine_stock.
        Assert.Equal(0, CInt(Scalar("select count(*) from machine_stock where status=0 and meslno in ('ST-1','ST-2')")))
    End Sub

    ''' <summary>Another user saves a transfer while the form is open: the form's transfer takes the next id, not the one shown at open.</summary>
    <Fact>
    Public Sub TransferSavedAfterAnotherUsersTakesTheNextId()
        Buy("TI1", "TI-1")
        ' The id shown when the form opens is captured in the first Act, while the form stays open
        ' for the second.
        Dim shown As String = Nothing
        Act(Sub()
                   Menu(F.master1.StockTransferToolStripMenuItem)
                   shown = F.machineStockTransfer.lblId.Text
               End Sub)
        ' A master row is written straight to the table with the shown id, standing for another
        ' user's save; the date uses the yyyy-MM-dd text form.
        Exec("insert into stocktransfer_master(purpose,Name,Transdate,type,transId,status) values('DEMO','TI OTHER','" & Today.ToString("yyyy-MM-dd") & "','Stock_Transfer','" & shown & "',0)")
        Act(Sub()
                   With F.machineStockTransfer
                       .txtPurpose.Text = "DEMO" : .txtName.Text = "TI BRANCH"
                       .cbocompany.Text = "USHA" : .cbomodel.Text = "XL200" : .txtSlno.Text = "TI-1" : .txtTax.Text = "18" : .txtPPrice.Text = "8000" : .txtSPrice.Text = "10000"
                       .btnEnter.PerformClick()
                       .btnSubmit.PerformClick()
                       Assert.Contains("successfully submitted the details", Ui.Messages)
                       .Close()
                   End With
               End Sub)
        ' If the form had reused the shown id, two rows would carry it; exactly 1 means the form's
        ' save took another id.
        Dim same = CInt(Scalar("select count(*) from stocktransfer_master where transid='" & shown & "'"))
        ' Cleanup runs before the assertion, so these rows are removed even when the check fails.
        Exec("delete from stocktransfer_details where meslno='TI-1'")
        Exec("delete from stocktransfer_master where name in ('TI OTHER','TI BRANCH')")
        Assert.Equal(1, same)
    End Sub

    <Fact>
    Public Sub StampingRequestReportShowsTheRequestAndItsMachines()
        Buy("RQ1", "RQ-1", "RQ-2")
        Act(Sub()
                   Menu(F.master1.ManufactureToolStripMenuItem)
                   With F.StampingRequest
                       .cbopanchayath.Text = "PANCH1" : .txtAtsite.Text = "OFFICE" : .txtConveyance.Text = "100"
                       For Each sl In {"RQ-1", "RQ-2"}
                           ' Each combo is focused before its text is set, company before model,
                           ' in the order a user fills them; every serial then gets a collect
                           ' amount of 250.
                           .cboCompany.Focus() : .cboCompany.Text = "USHA" : .cboModel.Focus() : .cboModel.Text = "XL200" : .cbomeSlno.Text = sl : .txtCollectAmt.Text = "250"
                           .btnAdd.PerformClick()
                       Next
                       .btnSubmit.PerformClick()
                       Assert.Contains("Successfully submitted the Request", Ui.Messages)
                       .Close()
                   End With
                   Menu(F.master1.RequestReportToolStripMenuItem)
                   With F.StamprequestReport
                       ' Only the date range is set before the click below; no search button is
                       ' pressed.
                       .dtpFrom.Value = Today.AddDays(-1) : .dtpTo.Value = Today.AddDays(1)
                       ' The select button on the PANCH1 request row fills dgv with that request's
                       ' machines, which must be exactly RQ-1 and RQ-2.
                       Click(.dgvmaster, RowOf(.dgvmaster, "colPanchayath", "PANCH1"), "colbtnSelect")
                       Assert.Equal({"RQ-1", "RQ-2"}, .dgv.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) CStr(x.Cells("colSlno").Value)).OrderBy(Function(x) x).ToArray())
                       .Close()
                   End With
               End Sub)
    End Sub
End Class
