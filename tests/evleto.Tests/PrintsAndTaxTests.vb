''' <summary>
''' Prints, tax reports and Excel exports in the jobs company (JobsTest): each report holds the entries made
''' (the period's or the chosen party's) and no others. The Crystal stand-in's viewer shows a report's tables as grids
''' and PrintToPrinter writes them to $EVLETO_PRINT_DIR; the Excel stand-in writes TSV to $EVLETO_EXPORT_DIR.
''' </summary>
<Collection("program")>
Public Class PrintsAndTaxTests
    Inherits JobsTest

    Public Sub New()
        ' xUnit builds a new instance for every Fact, so Jobs runs before each test in this class.
        Jobs()
    End Sub

    ''' <summary>A column of the first table a report viewer (CrystalReportViewer1) shows.</summary>
    Friend Shared Function Report(viewer As Control, column As String) As String()
        ' Walks the viewer's first TabControl to its first tab page and the first DataGridView on
        ' it; Friend Shared lets MastersJobsTests call it too.
        Dim grid = viewer.Controls.OfType(Of TabControl).First.TabPages(0).Controls.OfType(Of DataGridView).First
        ' The grid's DataSource must be a DataTable or the cast throws; concatenating with ""
        ' turns DBNull cells into empty text.
        Return CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(column) & "")).ToArray()
    End Function

    ''' <summary>The rows (header first) of the newest workbook whose name starts so, written since the given time.</summary>
    Private Shared Function Exported(name As String, since As DateTime) As String()()
        ' Among the files whose names start with name, the one with the latest LastWriteTime is
        ' taken; with no match at all, Last throws.
        Dim f = New IO.DirectoryInfo(Environment.GetEnvironmentVariable("EVLETO_EXPORT_DIR")).GetFiles(name & "*").OrderBy(Function(x) x.LastWriteTime).Last()
        ' One second of slack lets a file stamped just before since still count, while an older
        ' leftover fails the assert with its name as the message.
        Assert.True(f.LastWriteTime >= since.AddSeconds(-1), f.Name)
        ' Each line is split on tabs, so row 0 is the header and each later row gives the cells by
        ' column position.
        Return IO.File.ReadAllLines(f.FullName).Select(Function(l) l.Split(ControlChars.Tab)).ToArray()
    End Function

    ''' <summary>The TSV lines of the newest print of the report class, written since the given time.</summary>
    Friend Shared Function Printed(report As String, since As DateTime) As String()
        ' The pattern is the report class, a dash and anything after it; the newest file wins, as
        ' in Exported.
        Dim f = New IO.DirectoryInfo(Environment.GetEnvironmentVariable("EVLETO_PRINT_DIR")).GetFiles(report & "-*").OrderBy(Function(x) x.LastWriteTime).Last()
        Assert.True(f.LastWriteTime >= since.AddSeconds(-1), f.Name)
        Return IO.File.ReadAllLines(f.FullName)
    End Function

    Private Shared Function Cells(grid As DataGridView, column As Object) As String()
        ' column is an Object so that callers can pass either an index such as 1 or a column name
        ' such as colmac1; the grid's new row is skipped and empty cells become "".
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(column).Value & "")).ToArray()
    End Function

    ''' <summary>The bill type on Company Settings, as the user sets it.</summary>
    Private Shared Sub BillType(value As String)
        With F.CompanySettings
            .Show()
            ' The serial-number box is set to FALSE on every call along with the bill type, before
            ' the settings are submitted.
            .cmbSlNO.Text = "FALSE" : .cbobilltype.Text = value
            .btnSubmit.PerformClick()
            .Close()
        End With
    End Sub

    ''' <summary>The sorted values of one column of a query on the signed-in company's database.</summary>
    Private Shared Function Listed(column As String, fromWhere As String) As String()
        ' string_agg joins the column into one comma-separated string, with @p0 bound to Today, so
        ' fromWhere must use @p0 for the date; concatenating with "" turns the NULL of an empty
        ' result into "".
        Dim joined As String = Session.Scalar("select string_agg(" & column & ", ',') " & fromWhere, Today) & ""
        ' Empty pieces are dropped, so no rows give an empty array; for example B2,B1 becomes {B1,
        ' B2}.
        Return Sorted(joined.Split(","c).Where(Function(x) x <> ""))
    End Function

    Private Shared Function Sorted(xs As IEnumerable(Of String)) As String()
        ' Both sides of each comparison go through the same ordering, so the order a grid or file
        ' lists its rows in does not matter.
        Return xs.OrderBy(Function(x) x).ToArray()
    End Function

    <Fact>
    Public Sub MachinePurchaseAndSalesTaxReportsListPrintAndExportTheBills()
        Buy("TXB1", "TX-1")
        Sell("TAXMAN", "10000", "TX-1")
        ' Every bill purchased today is listed, not only TXB1, because the report shows all of the
        ' period's bills.
        Dim bills = Listed("billno", "from mechine_purchase_master where status=0 and pdate=@p0")
        Dim t0 = DateTime.Now
        Act(Sub()
                   Menu(F.master1.PurchaseTaxSearchToolStripMenuItem)
                   With F.Machine_Purch_Tax
                       Assert.Contains("TXB1", Cells(.Dgv, 1))
                       ' Blank cells and cells starting with = are dropped, so only bill numbers
                       ' are compared with the database list.
                       Assert.Equal(bills, Sorted(Cells(.Dgv, 1).Where(Function(x) x <> "" And Not x.StartsWith("="))))
                       .BtnPrint.PerformClick()
                       ' The export is read while the form is still open; Skip(1) drops the header
                       ' row and column 1 holds the bill number.
                       Assert.Equal(bills, Sorted(Exported("PurchaseTax", t0).Skip(1).Select(Function(r) r(1)).Where(Function(x) x.Trim <> "" And Not x.StartsWith("="))))
                       .btnPrintNew.PerformClick()
                       .Close()
                   End With
                   ' btnPrintNew filled F.PrintPriview, whose PNO column must list the same bills.
                   Assert.Equal(bills, Sorted(Report(F.PrintPriview.CrystalReportViewer1, "PNO").Where(Function(x) x <> "" And Not x.StartsWith("="))))
                   F.PrintPriview.Close()
                   ' While gst_status is not YES, the Sale menu opens the same Machine_Purch_Tax
                   ' form for sales.
                   Menu(F.master1.SaleToolStripMenuItem)
                   With F.Machine_Purch_Tax
                       .cmbDist.Text = "TAXMAN"
                       .BtnSearch.PerformClick()
                       ' After a search for TAXMAN, column 4 holds only that customer.
                       Assert.Equal({"TAXMAN"}, Cells(.Dgv, 4).Where(Function(x) x <> "").Distinct().ToArray())
                       .BtnPrint.PerformClick()
                       Assert.Equal({"TAXMAN"}, Exported("SalesTax", t0).Skip(1).Select(Function(r) r(4).Trim).Where(Function(x) x <> "").Distinct().ToArray())
                       .Close()
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub GstTaxReportListsAndExportsTheCustomersBills()
        Buy("GTB1", "GT-1", "GT-2")
        Sell("GSTMAN", "20000", "GT-1", "GT-2")
        Dim t0 = DateTime.Now, head = ""
        ' With gst_status YES, the Sale menu opens gstBilltaxrepo; Finally sets it back to NO even
        ' when an assertion fails.
        Exec("update companymaster set gst_status='YES'")
        Try
            Act(Sub()
                       Menu(F.master1.SaleToolStripMenuItem)
                       With F.gstBilltaxrepo
                           Assert.Empty(Ui.Messages)
                           .CheckBox1.Checked = True
                           ' The customer is chosen only after CheckBox1 is ticked.
                           .cmbDist.SelectedItem = "GSTMAN"
                           Assert.Equal({"USHA - XL200 - GT-1", "USHA - XL200 - GT-2"}, Sorted(Cells(.dgv1, "colmac1").Where(Function(x) x <> "")))
                           ' The header text is kept so that the export's column can be found by
                           ' name, since its position in the file may differ from the grid's.
                           head = .dgv1.Columns("colmac1").HeaderText
                           .btnpri1.PerformClick()
                           .Close()
                       End With
                   End Sub)
            Dim rows = Exported("GSTsalesTaxt_BillwiseRp", t0)
            ' The header row is rows(0), and IndexOf finds the column with the grid's heading.
            Dim c = Array.IndexOf(rows(0), head)
            Assert.Equal({"USHA - XL200 - GT-1", "USHA - XL200 - GT-2"}, Sorted(rows.Skip(1).Select(Function(r) r(c).Trim).Where(Function(x) x <> "")))
        Finally
            Exec("update companymaster set gst_status='NO'")
        End Try
    End Sub

    <Fact>
    Public Sub Form8InvoicePrintsTheSoldMachines()
        Buy("F8B1", "F8-1", "F8-2", "F8-3")
        ' The sales entry form is opened in its own Act before it is filled in.
        Act(Sub() Menu(F.master1.ToolStripMenuItem2))
        Act(Sub()
                   With F.machinesalesentry
                       .cboSaleType.Text = "Domestic" : .txtName.Text = "FORMEIGHT" : .txtaddress.Text = "MARKET ROAD"
                       .txtplace.Text = "KOLLAM" : .txtPhone.Text = "9847111111" : .cboexecutive.Text = "OFFICE"
                       For Each sl In {"F8-1", "F8-2"}
                           .cboCompany.Text = "USHA" : .cboModel.Text = "XL200" : .cbomeslno.Text = sl : .txtPrice.Text = "10000"
                           Idle() : .btnAdd.PerformClick()
                       Next
                       ' The paid amount, 20000, equals the two machines at 10000 each.
                       .cbomode.SelectedIndex = 1 : .rb1.Checked = True : .txtPaidAmt.Text = "20000"
                       Idle() : .btnSubmit.PerformClick()
                       Idle() : .btnprint.PerformClick()
                       .Close()
                   End With
                   ' Whichever of the two invoice forms the print opened, the one that is visible,
                   ' is read.
                   Dim viewer As Form = If(F.PrintWithOutBranch8Lazer.Visible, CType(F.PrintWithOutBranch8Lazer, Form), F.PrintWithOurBranch8bLazer)
                   Assert.Equal({"F8-1", "F8-2"}, Sorted(Report(viewer.Controls.Find("CrystalReportViewer1", True)(0), "meslno")))
                   viewer.Close()
                   ' On Welnorio India stationery the invoice's subreport gets the bill too.
                   For Each form In {"Form 8", "Form 8B"}
                       Dim pp As New evleto.PrePrintedFunctions
                       pp.SelectPrintFunctions("WELNORIO INDIA", form)
                       ' Form 8 is read from PrintWithOutBranch8Lazer and Form 8B from
                       ' PrintWithOurBranch8bLazer.
                       viewer = If(form = "Form 8", CType(F.PrintWithOutBranch8Lazer, Form), F.PrintWithOurBranch8bLazer)
                       Dim tabs = viewer.Controls.Find("CrystalReportViewer1", True)(0).Controls.OfType(Of TabControl).First
                       ' The last tab page's first control holds the text that is searched for the
                       ' subreport.
                       Dim text As String = tabs.TabPages(tabs.TabPages.Count - 1).Controls(0).Text
                       Dim at As Integer = text.IndexOf("Subreport ")
                       ' F8-2 must appear after the word Subreport, not just anywhere in the text.
                       Assert.True(at >= 0 AndAlso text.IndexOf("F8-2", at) > at, text)
                       viewer.Close()
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub StockValueReportPrintsAndExportsTheStock()
        Buy("SVB1", "SV-1", "SV-2")
        ' All unsold stock is listed, not only this purchase, because the report shows the whole
        ' stock.
        Dim stock = Listed("meslno", "from machine_stock where status=0 and soldstatus=0")
        Dim t0 = DateTime.Now
        Act(Sub()
                   Menu(F.master1.ReportToolStripMenuItem)
                   With F.StockReport
                       .btnLoad.PerformClick()
                       Assert.Equal(stock, Sorted(Cells(.dgv1, 2).Where(Function(x) x <> "")))
                       .BtnPrint.PerformClick()
                       ' The export prefix includes the dash; column 2 holds the serial number.
                       Assert.Equal(stock, Sorted(Exported("StockValue-", t0).Skip(1).Select(Function(r) r(2).Trim).Where(Function(x) x <> "")))
                       ' Btnprnt fills F.puraccntprint, whose Meslno column is checked after the
                       ' form closes.
                       .Btnprnt.PerformClick()
                       .Close()
                   End With
                   Assert.Equal(stock, Sorted(Report(F.puraccntprint.CrystalReportViewer1, "Meslno").Where(Function(x) x <> "")))
                   F.puraccntprint.Close()
               End Sub)
        ' This confirms that the purchase reached the stock, so the equalities above did not just
        ' compare two empty lists.
        Assert.Contains("SV-1", stock)
    End Sub

    <Fact>
    Public Sub ManufacturerRegisterPrintsThePeriodsManufacturedStock()
        For Each sl In {"MR-1", "MR-2"}
            ' Two manufactured rows (stocktype MF) dated 2001-02-10 fall inside the Jan to Mar
            ' 2001 range searched below.
            Exec("insert into machine_stock(company,model,meslno,status,soldstatus,stocktype,machine_id,pdate,p_price) values('USHA','XL200','" & sl & "',0,0,'MF','M-" & sl & "','2001-02-10',8000)")
        Next
        Dim t0 = DateTime.Now
        Act(Sub()
                   Menu(F.master1.ManufacturerRegisterToolStripMenuItem)
                   With F.manufacturer_Register
                       .dtpfrom.Value = New Date(2001, 1, 1) : .dtpto.Value = New Date(2001, 3, 31)
                       .btnsearch.PerformClick()
                       ' The first grid row counts both inserted machines, 2.
                       Assert.Equal(2.0, CDbl(.dgv.Rows(0).Cells("cols_stock").Value))
                       .btnprint.PerformClick()
                       .Close()
                   End With
               End Sub)
        Dim lines = Printed("manufacturer_print", t0)
        ' The header is the first line starting with slno and a tab; any lines before it are
        ' skipped.
        Dim head = Array.IndexOf(lines, lines.First(Function(l) l.StartsWith("slno" & vbTab)))
        Dim cols = lines(head).Split(ControlChars.Tab).ToList
        ' Exactly one data row follows the header: with the header at index 3, the lines run 0 to
        ' 4, a length of 5, with a trailing empty line left out of the count.
        Assert.Equal(head + 2, lines.Length - If(lines.Last = "", 1, 0))
        Dim row = lines(head + 1).Split(ControlChars.Tab)
        Assert.Equal("2", row(cols.IndexOf("state_pur")))
        ' p_month spells out the searched range, 1 Jan to 31 Mar 2001, as Jan 2001 - Mar 2001.
        Assert.Equal("Jan 2001 - Mar 2001", row(cols.IndexOf("p_month")))
    End Sub

    <Fact>
    Public Sub RestampingReminderPrintsTheMachinesDue()
        For Each sl In {"RR-1", "RR-2"}
            ' Each row was stamped 360 days ago and its todate falls 5 days from today, so both
            ' machines come out as due.
            Exec("insert into stamping_details(code,company,model,meslno,capacity,stampdate,todate,panchayath,lmo,lmoregion,certno,stampstatus,soldstatus,name,place,phone,stampquarter,custtype,custid,machine_id,status) values('USHAXL200','USHA','XL200','" & sl & "','30 KG','" & Today.AddDays(-360).ToString("yyyy-MM-dd") & "','" & Today.AddDays(5).ToString("yyyy-MM-dd") & "','PANCH1','LMO1','CIRCLE1','C-" & sl & "',1,1,'REMIND','KOLLAM','999','B Quarter','old','CU-" & sl & "','M-" & sl & "',0)")
        Next
        Act(Sub()
                   Menu(F.master1.StampingDueListToolStripMenuItem)
                   With F.stampingremainder
                       ' Column 4 of the due list holds the serial number.
                       Dim due = Sorted(Cells(.dgv, 4).Where(Function(x) x <> ""))
                       Assert.Contains("RR-1", due) : Assert.Contains("RR-2", due)
                       .btnprint.PerformClick()
                       ' The report gives the serials in small letters, so RR-1 is expected as
                       ' rr-1.
                       Assert.Equal(due.Select(Function(x) x.ToLower).ToArray(), Sorted(Report(F.puraccntprint.CrystalReportViewer1, "meslno")))
                       .Close()
                   End With
                   F.puraccntprint.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub TaxReportsOfAPeriodWithoutEntriesAreEmpty()
        Buy("EMB1", "EM-1")
        Act(Sub()
                   Menu(F.master1.PurchaseTaxSearchToolStripMenuItem)
                   With F.Machine_Purch_Tax
                       ' January 2001 holds none of this test's entries, so the search should list
                       ' no bills.
                       .dtFrom.Value = New Date(2001, 1, 1) : .dtTo.Value = New Date(2001, 1, 31)
                       .BtnSearch.PerformClick()
                       Assert.Empty(Cells(.Dgv, 1).Where(Function(x) x <> "" And Not x.StartsWith("=")))
                       .Close()
                   End With
                   ' No message may appear for the empty period.
                   Assert.Empty(Ui.Messages)
               End Sub)
        ' With gst_status YES, the same Purchase Tax menu opens gstBilltaxrepo, which must also
        ' stay empty and silent.
        Exec("update companymaster set gst_status='YES'")
        Try
            Act(Sub()
                       Menu(F.master1.PurchaseTaxSearchToolStripMenuItem)
                       With F.gstBilltaxrepo
                           .dtfrom.Value = New Date(2001, 1, 1) : .dtTo.Value = New Date(2001, 1, 31)
                           .btnSearch.PerformClick()
                           Assert.Empty(Cells(.Dgv, 1).Where(Function(x) x <> "" And Not x.StartsWith("=")))
                           .Close()
                       End With
                       Assert.Empty(Ui.Messages)
                   End Sub)
        Finally
            Exec("update companymaster set gst_status='NO'")
        End Try
    End Sub
    <Fact>
    Public Sub SparesPurchaseTaxReportListsAndExportsTheDistributorsBill()
        ' This test calls Jobs again with spares set, after the constructor's own call.
        Jobs(spares:=True)
        Dim t0 = DateTime.Now
        Act(Sub()
                   ' On master2 this menu item opens the spares master, where the item is created
                   ' before it can be bought.
                   Menu(F.master2.LmoToolStripMenuItem)
                   With F.sparesmaster
                       .txtCategory.Text = "PARTS" : .txtSubCategory.Text = "METAL" : .txtItemname.Text = "TAXBOLT"
                       .txtPurchaseprice.Text = "100" : .txtSalesprice.Text = "150" : .txtTax.Text = "18" : .txthsn.Text = "7326"
                       Idle() : .bntAdd.PerformClick()
                       .Close()
                   End With
               End Sub)
        Act(Sub()
                   Menu(F.master2.EntryToolStripMenuItem)
                   With F.SPARESPURCHASEENTRY
                       .txtInvoiceNo.Text = "STX1" : .txtDistributer.Text = "TAX PARTS" : .txtplace.Text = "KOCHI"
                       .txtSalesman.Text = "ROAD" : .txtRemarks.Text = "NA"
                       .cmbCategory.Text = "PARTS" : .cmbSubcategory.Text = "METAL" : .cmbItemname.Text = "TAXBOLT"
                       .txtbcode.Text = "TB1" : .txtQuantity.Text = "10" : .txtup.Text = "100" : .txttax.Text = "18"
                       .txtSalesprice.Text = "150" : .txtSaletax.Text = "18"
                       Idle() : .bntAdd.PerformClick()
                       .rb1.Checked = True : .txtpaidamount.Text = "1000"
                       Idle() : .btnPurchase.PerformClick()
                       .Close()
                   End With
               End Sub)
        Act(Sub()
                   Menu(F.master2.PurchaseTaxSearchToolStripMenuItem)
                   With F.Spares_Purch_Tax
                       .cmbDist.Text = "TAX PARTS"
                       .BtnSearch.PerformClick()
                       ' A search by distributor lists only STX1 once blank and = cells are
                       ' dropped.
                       Assert.Equal({"STX1"}, Cells(.Dgv, 1).Where(Function(x) x <> "" And Not x.StartsWith("=")).ToArray())
                       .BtnPrint.PerformClick()
                       .Close()
                   End With
                   ' The export was written by BtnPrint before Close; column 1 holds the bill
                   ' number after the header row.
                   Assert.Equal({"STX1"}, Exported("SparePurchaseTax", t0).Skip(1).Select(Function(r) r(1).Trim).Where(Function(x) x <> "" And Not x.StartsWith("=")).ToArray())
                   Menu(F.master2.ToolStripMenuItem3)
                   F.Spares_Purch_Tax.btncompo.PerformClick()
                   ' purchaseno is cast to varchar before string_agg joins it; the Total ==> row
                   ' and blank cells are left out of the grid's invoice numbers.
                   Assert.Equal(Listed("cast(purchaseno as varchar(50))", "from spares_sales_master where status=0 and pdate=@p0"), Sorted(Cells(F.composition_tax_report.dgv1, "colinvno").Where(Function(x) x <> "" And x <> "Total ==>")))
                   F.composition_tax_report.Close()
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub CompositionTaxReportListsThePeriodsMachineSales()
        Buy("CTB1", "CT-1")
        Sell("COMPOMAN", "10000", "CT-1")
        Dim sales = Listed("invoiceno", "from machine_sale_master where status=0 and saledate=@p0")
        Exec("update companymaster set gst_status='YES'")
        Try
            Act(Sub()
                       ' The bill type is set to YES before the menu opens, and Finally sets it
                       ' back to NO together with gst_status.
                       BillType("YES")
                       Menu(F.master1.SaleToolStripMenuItem)
                       F.gstBilltaxrepo.btncompo.PerformClick()
                       With F.composition_tax_report
                           Assert.Empty(Ui.Messages)
                           ' Every machine sale invoice dated today must be listed, apart from the
                           ' total row.
                           Assert.Equal(sales, Sorted(Cells(.dgv1, "colinvno").Where(Function(x) x <> "" And x <> "Total ==>")))
                           .Close()
                       End With
                   End Sub)
        Finally
            Exec("update companymaster set gst_status='NO'")
            Act(Sub() BillType("NO"))
        End Try
    End Sub
End Class
