''' <summary>
''' Machine sales and service lists from master1's Sales and Services menus: collection
''' (balance) payments, DC queue and DC return list, sales search, AMC customer list, AMC due list, warranty customers
''' and customers without AMC. AMC visits and the complaint register print are tried in ServiceTests.
''' </summary>
<Collection("program")>
Public Class SalesServiceJobsTests
    Inherits JobsTest

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so the constructor's Jobs call runs
    ''' once before every test in this class.
    ''' </summary>
    Public Sub New()
        Jobs()
    End Sub

    <Fact>
    Public Sub AmcCustomerListShowsTheContractsAndPrints()
        Amc("ANIL", "AM-1", "AM-2")
        Act(Sub()
                   Menu(F.master1.CustomerListToolStripMenuItem)
                   With F.amcreport
                       ' The window runs from yesterday to tomorrow, so records dated today fall
                       ' inside it at whatever hour the test runs.
                       .dtpFrom.Value = Today.AddDays(-1) : .dtpTo.Value = Today.AddDays(1)
                       ' RowOf gives -1 for a value it cannot find, as the DC test's assertions
                       ' show, so r >= 0 checks that ANIL is listed.
                       Dim r = RowOf(.dgvH, "colcustc", "ANIL")
                       Assert.True(r >= 0)
                       ' The total is read before the customer is selected, and the check after
                       ' the click expects picking a row to fill only the detail grid and leave
                       ' the total as it was.
                       Dim total = .txttotal.Text
                       Click(.dgvH, r, "colselect")
                       ' The serials are sorted before comparing, so the order the detail grid
                       ' shows them in does not matter.
                       Assert.Equal({"AM-1", "AM-2"}, Shown(.dgvD, "Column4").OrderBy(Function(x) x).ToArray())
                       Assert.Equal(total, .txttotal.Text)
                       .Btnprnt.PerformClick()
                       .Close()
                   End With
                   Assert.True(F.puraccntprint.Visible)
                   F.puraccntprint.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AmcDueListShowsTheMachinesDueAndPrints()
        Amc("BINU", "AD-1", "AD-2")
        Act(Sub()
                   Menu(F.master1.DueListToolStripMenuItem)
                   With F.AmcRemainder
                       .dtp.Value = Today.AddYears(1).AddDays(1)
                       .btnsearch.PerformClick()
                       ' Only serials starting with AD- are kept, so machines due under other
                       ' tests' contracts in the shared data do not change the comparison.
                       Assert.Equal({"AD-1", "AD-2"}, Shown(.btnrefresh, "colMeslno").Where(Function(x) x.StartsWith("AD-")).OrderBy(Function(x) x).ToArray())
                       .Btnprnt.PerformClick()
                       .Close()
                   End With
                   Assert.True(F.puraccntprint.Visible)
                   F.puraccntprint.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub CollectionReportListsTheBalancesAndPrints()
        Buy("CL1", "CL-1", "CL-2")
        Sell("FAIZAL", "4000", "CL-1")
        Sell("GOPAN", "6000", "CL-2")
        Dim dir = Environment.GetEnvironmentVariable("EVLETO_PRINT_DIR")
        ' Print files are counted before the report runs, and the check after Act expects exactly
        ' one more balancepayment file, so the variable must name an existing folder.
        Dim before = IO.Directory.GetFiles(dir, "balancepayment*").Length
        Act(Sub()
                   Menu(F.master1.CollectionReportToolStripMenuItem)
                   With F.balancesearch
                       .cbomode.SelectedItem = "Monthly"
                       .cboexecutive.SelectedItem = "OFFICE"
                       ' Each row is found by customer name, so the grid's sort order does not
                       ' affect the check.
                       Assert.Equal(6000.0, CDbl(.dgv.Rows(RowOf(.dgv, "colname", "FAIZAL")).Cells("coltotalamt").Value))
                       Assert.Equal(4000.0, CDbl(.dgv.Rows(RowOf(.dgv, "colname", "GOPAN")).Cells("coltotalamt").Value))
                       .btnprint.PerformClick()
                       .Close()
                   End With
               End Sub)
        Assert.Equal(before + 1, IO.Directory.GetFiles(dir, "balancepayment*").Length)
    End Sub

    <Fact>
    Public Sub DcMachineIsReturnedAndListed()
        Buy("DC1", "DC-1", "DC-2")
        SellAs("DC", "HARI", "3000", "DC-1")
        SellAs("DC", "INDU", "3000", "DC-2")
        Act(Sub()
                   Menu(F.master1.DcQueueToolStripMenuItem)
                   With F.dcqueue
                       Assert.True(RowOf(.dgviewmachine, "colslno", "DC-1") >= 0)
                       ' DC-1 is only checked for presence; DC-2 alone is returned through its
                       ' bntselect button, which sets up the contrast checked on the return list.
                       Click(.dgviewmachine, RowOf(.dgviewmachine, "colslno", "DC-2"), "bntselect")
                       Assert.Contains("The machine is returned", Ui.Messages)
                       .Close()
                   End With
                   Menu(F.master1.DcReturnLstToolStripMenuItem)
                   With F.DcreturnList
                       Assert.True(RowOf(.dgviewmachine, "colslno", "DC-2") >= 0)
                       ' DC-1 was never returned, so it must be absent from the return list.
                       Assert.Equal(-1, RowOf(.dgviewmachine, "colslno", "DC-1"))
                       .Close()
                   End With
               End Sub)
        ' After the return, DC-2's stock row is expected to have status 0 and soldstatus 0 at
        ' once, counted as exactly one row.
        Assert.Equal(1, CInt(Scalar("select count(*) from machine_stock where status=0 and soldstatus=0 and meslno='DC-2'")))
    End Sub

    <Fact>
    Public Sub SalesSearchListsTheSalesAndTheirMachines()
        Buy("SS2", "SA-1", "SA-2", "SA-3")
        Sell("JOJI", "20000", "SA-1", "SA-2")
        Sell("KIRAN", "10000", "SA-3")
        Act(Sub()
                   Menu(F.master1.SalesListToolStripMenuItem)
                   With F.machinesalessearch
                       .dtpFrom.Value = Today.AddDays(-1) : .dtpTo.Value = Today.AddDays(1)
                       Assert.True(RowOf(.dgv, "coldis", "KIRAN") >= 0)
                       ' Selecting JOJI's sale loads its machines into dgv1; of the three serials
                       ' bought, only SA-1 and SA-2 belong to that sale.
                       Click(.dgv, RowOf(.dgv, "coldis", "JOJI"), "btnselect")
                       Assert.Equal({"SA-1", "SA-2"}, Shown(.dgv1, "colmeslno").OrderBy(Function(x) x).ToArray())
                       .Btnprnt.PerformClick()
                       .Close()
                   End With
                   Assert.True(F.custmachine.Visible)
                   F.custmachine.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub WarrantyAndUncoveredCustomersAreListed()
        Buy("WR1", "WR-1", "WR-2")
        Sell("LALU", "10000", "WR-1")
        ' WR-2 goes out as a DC sale and WR-1 as a plain sale; the two lists below are expected to
        ' split them.
        SellAs("DC", "MANOJ", "10000", "WR-2")
        Act(Sub()
                   Menu(F.master1.WarrentyCustomersToolStripMenuItem)
                   With F.WarrantyCustomerList
                       Dim r = RowOf(.dgviewmachine, "colslno", "WR-1")
                       ' A plain sale made today is expected to show a warranty ending exactly one
                       ' year from today.
                       Assert.Equal(Today.AddYears(1), CDate(.dgviewmachine.Rows(r).Cells("colTo").Value))
                       .Btnprnt.PerformClick()
                       .Close()
                   End With
                   Assert.True(F.custmachine.Visible)
                   F.custmachine.Close()
                   ' a range without customers prints nothing
                   Menu(F.master1.WarrentyCustomersToolStripMenuItem)
                   With F.WarrantyCustomerList
                       ' A January 2001 range holds none of the test's sales, so printing must not
                       ' open custmachine, as checked after the form closes.
                       .dtpFrom.Value = New Date(2001, 1, 1) : .dtpTo.Value = New Date(2001, 1, 31)
                       .Btnprnt.PerformClick()
                       .Close()
                   End With
                   Assert.False(F.custmachine.Visible)
                   Menu(F.master1.CustomerWithoutAmcToolStripMenuItem)
                   With F.customewithoutAmcAndWarrenty
                       ' The machine sold as DC has neither warranty nor AMC and is listed; the
                       ' warranty machine WR-1 is not.
                       Assert.True(RowOf(.dgviewmachine, "colslno", "WR-2") >= 0)
                       Assert.Equal(-1, RowOf(.dgviewmachine, "colslno", "WR-1"))
                       ' the total counts the machines listed
                       Assert.Equal(Shown(.dgviewmachine, "colslno").Length.ToString, .txttotal.Text)
                       .Close()
                   End With
               End Sub)
    End Sub
End Class
