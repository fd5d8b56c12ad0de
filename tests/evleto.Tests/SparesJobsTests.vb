''' <summary>
''' The spares module, each job opened from master2's menu: spares master, opening stock,
''' stock report, purchase and sales lists (StockTests tries the spares transfers and their reports).
''' </summary>
<Collection("program")>
Public Class SparesJobsTests
    Inherits JobsTest
    ''' <summary>
    ''' xUnit creates a new instance of the class for each Fact, so this call to the base class's
    ''' Jobs, with spares set, runs before every test here.
    ''' </summary>
    Public Sub New()
        Jobs(spares:=True)
    End Sub

    ''' <summary>Spares LOAD CELL and DISPLAY in the master, 5 of each in opening stock (batches B9OP, B7OP).</summary>
    Private Shared Sub Spares()
        ' DISPLAY is the last item Spares writes to spares_stock, so finding it means both the
        ' master entries and the opening stock are already in this database, and the tests that
        ' call Spares do not enter them twice.
        If CInt(Scalar("select count(*) from spares_stock where itemname='DISPLAY'")) > 0 Then Return
        Act(Sub()
                   Menu(F.master2.LmoToolStripMenuItem)
                   With F.sparesmaster
                       ' The same sparesmaster instance adds both items, so every field is set
                       ' again on each pass rather than left over from the previous item.
                       For Each n In {"LOAD CELL", "DISPLAY"}
                           .txtCategory.Text = "PARTS" : .txtSubCategory.Text = "ELECTRONIC" : .txtItemname.Text = n
                           .txtPurchaseprice.Text = "100" : .txtSalesprice.Text = "150" : .txtTax.Text = "18" : .txthsn.Text = "9031"
                           .bntAdd.PerformClick()
                       Next
                       .Close()
                   End With
                   Menu(F.master2.OpeningStockToolStripMenuItem)
                   With F.openingStockSpares
                       For Each n In {"LOAD CELL", "DISPLAY"}
                           ' Click turns the "btnselect" column name into its index, makes that
                           ' cell current and raises OnCellContentClick through reflection. This
                           ' loads the master item's row into the form the way a click on the
                           ' Select button does.
                           Click(.dgv, RowOf(.dgv, "colitem", n), "btnselect")
                           ' The batch code is "B" plus the item name's length: "LOAD CELL" has 9
                           ' characters and gives B9, and "DISPLAY" has 7 and gives B7.
                           ' OpeningStockIsEntered then finds them saved as B9OP and B7OP.
                           .txtPurchaseprice.Text = "100" : .txtSalesprice.Text = "150" : .txtbcode.Text = "B" & n.Length : .txtQuantity.Text = "5" : .txtTax.Text = "18"
                           .bntAdd.PerformClick()
                       Next
                       .Close()
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub SparesAreEnteredAndModified()
        Act(Sub()
                   Menu(F.master2.LmoToolStripMenuItem)
                   With F.sparesmaster
                       ' Add is clicked first on an empty form, so the item-name check must show
                       ' its message before anything is saved.
                       .bntAdd.PerformClick()
                       Assert.Contains("please enter item name ", Ui.Messages)
                       For Each n In {"PAN", "BATTERY"}
                           .txtCategory.Text = "ACCESSORY" : .txtSubCategory.Text = "GENERAL" : .txtItemname.Text = n
                           .txtPurchaseprice.Text = "40" : .txtSalesprice.Text = "60" : .txtTax.Text = "18" : .txthsn.Text = "8423"
                           .bntAdd.PerformClick()
                       Next
                       ' Selecting BATTERY loads its row back into the fields, so Modify changes
                       ' only the sales price, from 60 to 75.
                       Click(.dgv, RowOf(.dgv, "colitem", "BATTERY"), "btnselect")
                       .txtSalesprice.Text = "75"
                       .bntModify.PerformClick()
                       Assert.Contains("Data modified successfully", Ui.Messages)
                       .Close()
                   End With
               End Sub)
        ' Both the grid clicks and these checks use the database, so the result is what the form
        ' saved and not only what it displayed.
        Assert.Equal(2, CInt(Scalar("select count(*) from sparesmaster where status=0 and category='ACCESSORY'")))
        Assert.Equal(75.0, CDbl(Scalar("select salesprice from sparesmaster where itemname='BATTERY'")))
    End Sub

    ''' <summary>A user with the transaction-modify right but not the master-modify right tries to modify a spare.</summary>
    <Fact>
    Public Sub SpareIsNotModifiedWithoutTheMasterModifyRight()
        ' Spares ensures DISPLAY exists at a sales price of 150, the value the last assertion
        ' expects to remain.
        Spares()
        Act(Sub()
                 F.UserRights.Show()
                 With F.UserRights
                     ' The new user gets the transaction-modify right (chkTrnMod) and no
                     ' master-modify right, which is the case under test.
                     .txtUserName.Text = "SPMOD1" : .txtPassword.Text = "pw1" : .chkTrnMod.Checked = True
                     For Each row As DataGridViewRow In .dgvMenus.Rows
                         ' Each menu row's id in cell 1 is looked up in user_menus for master_form
                         ' 2. Only the rows named MasterToolStripMenuItem and LmoToolStripMenuItem
                         ' are ticked, so the user can open the spares master. Appending "" turns
                         ' a missing name into an empty string before the comparison.
                         If {"MasterToolStripMenuItem", "LmoToolStripMenuItem"}.Contains(Scalar("select menu_name from user_menus where master_form=2 and menu_id=@p0", row.Cells(1).Value) & "") Then row.Cells(0).Value = True
                     Next
                     .btnSave.PerformClick()
                     .Close()
                 End With
                 ' "JOBS" & Stamp follows the name-plus-Stamp pattern SignInTo uses for this run's
                 ' companies. Choosing rb2 then opens master2, as SignInTo does when spares is
                 ' set.
                 SelectAndSignIn("JOBS" & Stamp, "SPMOD1", "pw1")
                 F.master.rb2.Checked = True
                 F.master.btngo.PerformClick()
             End Sub)
        Act(Sub()
                 Menu(F.master2.LmoToolStripMenuItem)
                 With F.sparesmaster
                     Click(.dgv, RowOf(.dgv, "colitem", "DISPLAY"), "btnselect")
                     .txtSalesprice.Text = "999"
                     ' The form must refuse the change with the rights message instead of saving
                     ' 999.
                     .bntModify.PerformClick()
                     Assert.Contains("You Have No Right To Modify Master", Ui.Messages)
                     .Close()
                 End With
             End Sub)
        Assert.Equal(150.0, CDbl(Scalar("select salesprice from sparesmaster where itemname='DISPLAY'")))
    End Sub

    <Fact>
    Public Sub OpeningStockIsEntered()
        Act(Sub()
                   Menu(F.master2.OpeningStockToolStripMenuItem)
                   ' Add with no item chosen must stop at the item check before Spares enters the
                   ' real opening stock.
                   F.openingStockSpares.bntAdd.PerformClick()
                   Assert.Contains("Please choose an item", Ui.Messages)
                   F.openingStockSpares.Close()
               End Sub)
        Spares()
        Assert.Equal(2, CInt(Scalar("select count(*) from spares_stock where status=0 and batchcode in ('B9OP','B7OP') and pprice=100")))
        ' DISPLAY's single opening batch is B7OP, the "B" & length rule (7) followed by OP.
        Assert.Equal("B7OP", Scalar("select batchcode from spares_stock where itemname='DISPLAY'"))
    End Sub

    ''' <summary>The server cannot be reached when the first opening stock is added: the error is shown.</summary>
    <Fact>
    Public Sub OpeningStockAddShowsTheErrorWhenTheServerIsUnreachable()
        Spares()
        Act(Sub()
                   Menu(F.master2.OpeningStockToolStripMenuItem)
                   With F.openingStockSpares
                       ' The private con1 field is replaced through reflection by a connection to
                       ' port 1 on the local machine with a 2-second timeout. Opening it fails
                       ' quickly, so the failure path of Add runs.
                       .GetType().GetField("con1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(F.openingStockSpares, New SqlConnection("Data Source=127.0.0.1,1;Connect Timeout=2"))
                       .txtItemGroup.Text = "DISPLAY"
                       Click(.dgv, RowOf(.dgv, "colitem", "DISPLAY"), "btnselect")
                       .txtPurchaseprice.Text = "100" : .txtSalesprice.Text = "150" : .txtbcode.Text = "UNREACH" : .txtQuantity.Text = "5" : .txtTax.Text = "18"
                       .bntAdd.PerformClick()
                       ' Exactly one message means the error was shown and no success message came
                       ' after it.
                       Assert.Single(Ui.Messages)
                       .Close()
                   End With
               End Sub)
        ' UNREACHOP is "UNREACH" plus the OP suffix, so a count of 0 shows the failed Add left no
        ' batch behind.
        Assert.Equal(0, CInt(Scalar("select count(*) from spares_stock where batchcode='UNREACHOP'")))
    End Sub

    ''' <summary>An opening stock batch that has been sold (the sale keeps its batch code with OP) is not removed.</summary>
    <Fact>
    Public Sub SoldOpeningStockIsNotRemoved()
        Spares()
        ' The Finally block deletes the fake sale and the SOLDOP batch even when an assertion
        ' fails, so they do not stay in the database for later tests.
        Try
            Act(Sub()
                       Menu(F.master2.OpeningStockToolStripMenuItem)
                       With F.openingStockSpares
                           .txtItemGroup.Text = "LOAD CELL"
                           Click(.dgv, RowOf(.dgv, "colitem", "LOAD CELL"), "btnselect")
                           .txtPurchaseprice.Text = "100" : .txtSalesprice.Text = "150" : .txtbcode.Text = "SOLD" : .txtQuantity.Text = "5" : .txtTax.Text = "18"
                           .bntAdd.PerformClick()
                           .Close()
                       End With
                   End Sub)
            ' The item line the spares sales entry saves for one of that batch.
            Exec("insert into spares_sales_details(purchaseno,itemslno,itemname,itemcode,quantity,purchaseprice,taxamt,tax,batchcode,saledate,Category,SubCategory,CGSTper,CGSTamt,SGSTper,SGSTamt,cess) values('9201',1,'LOAD CELL','" & Scalar("select itemcode from sparesmaster where itemname='LOAD CELL'") & "',1,150,27,18,'SOLDOP','" & Today.ToString("yyyy-MM-dd") & "','PARTS','ELECTRONIC',0,0,0,0,0)")
            ' The same item and batch are chosen again. Delete must refuse because
            ' spares_sales_details now has a line for batch SOLDOP.
            Act(Sub()
                       Menu(F.master2.OpeningStockToolStripMenuItem)
                       With F.openingStockSpares
                           .txtItemGroup.Text = "LOAD CELL"
                           Click(.dgv, RowOf(.dgv, "colitem", "LOAD CELL"), "btnselect")
                           .txtbcode.Text = "SOLD"
                           .bntDelete.PerformClick()
                           Assert.Contains("This Record Cannot be Removed", Ui.Messages)
                           .Close()
                       End With
                   End Sub)
            ' The batch must still be present with status 0, so the refusal did not mark it
            ' removed.
            Assert.Equal(1, CInt(Scalar("select count(*) from spares_stock where status=0 and batchcode='SOLDOP'")))
        Finally
            ' The sale line is deleted before the stock batch it refers to.
            Exec("delete from spares_sales_details where purchaseno='9201'")
            Exec("delete from spares_stock where batchcode='SOLDOP'")
        End Try
    End Sub

    <Fact>
    Public Sub StockReportListsAndPrintsTheSpares()
        Spares()
        Act(Sub()
                   Menu(F.master2.ReportToolStripMenuItem)
                   With F.SPARESSTOCKREPORT
                       ' The full list comes first, then "DIS" in txtItem narrows the grid. Of the
                       ' items Spares enters, only DISPLAY contains "DIS", so one row is expected.
                       Assert.True(RowOf(.dgviewStock, "colitemname", "LOAD CELL") >= 0)
                       .txtItem.Text = "DIS"
                       Assert.Equal(1, .dgviewStock.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                       ' The label is compared with the sum of quantity times purchase price over
                       ' DISPLAY's live batches. With only B7OP present that is 5 × 100 = 500.
                       Assert.Equal(CDbl(Scalar("select sum(quantity*pprice) from spares_stock where status=0 and itemname='DISPLAY'")), CDbl(.lblStockValue.Text))
                       ' Print opens sparesstockprint, which is checked as visible after the
                       ' report is closed.
                       .Btnprnt.PerformClick()
                       .Close()
                   End With
                   Assert.True(F.sparesstockprint.Visible)
                   F.sparesstockprint.Close()
               End Sub)
    End Sub
    ''' <summary>A spares bill (purchase or sales master with its item lines) as the spares entry forms leave it.</summary>
    Private Shared Sub Bill(table As String, no As Integer, party As String, ParamArray items() As String)
        ' The bill number is "SB" followed by the number (9001 gives SB9001), and the bill is
        ' dated today so the list search can find it.
        Exec("insert into spares_" & table & "_master(purchaseno,billno,pdate,distributer,place,actualprice,discount,modeofpayment,checqueno,chdate,camt,nettaxamt,paidamount,balamount,remarks,salesman,status) values(" & no & ",'SB" & no & "','" & Today.ToString("yyyy-MM-dd") & "','" & party & "','KOCHI',1000,0,'Cash','','" & Today.ToString("yyyy-MM-dd") & "',0,180,1000,0,'NA','ROAD',0)")
        For k = 0 To items.Length - 1
            ' Sales lines also get itemslno k + 1 and batch B9OP. For example, Bill("sales", 9101,
            ' …, "LOAD CELL", "DISPLAY") stores itemslno 1 and 2.
            Exec("insert into spares_" & table & "_details(purchaseno,itemcode,itemname,quantity,purchaseprice,category,subcategory" & If(table = "sales", ",itemslno,batchcode", "") & ",status) values(" & no & ",'1','" & items(k) & "',2,100,'PARTS','ELECTRONIC'" & If(table = "sales", "," & k + 1 & ",'B9OP'", "") & ",0)")
        Next
    End Sub

    <Fact>
    Public Sub PurchaseListShowsTheBillsAndTheirItems()
        Bill("purchase", 9001, "SPARE HOUSE", "LOAD CELL", "DISPLAY")
        Bill("purchase", 9002, "PARTS MART", "DISPLAY")
        Act(Sub()
                Menu(F.master2.PurchaseListToolStripMenuItem1)
                With F.sparespurchasesearch
                    ' A range from yesterday to tomorrow covers the bills dated today.
                    .dtpFrom.Value = Today.AddDays(-1) : .dtpTo.Value = Today.AddDays(1)
                    .cboDistributer.Text = "All"
                    .btnSearch.PerformClick()
                    Assert.True(RowOf(.dgv, "colbillno", "SB9002") >= 0)
                    ' Selecting SB9001 fills dgv1 with its lines. Sorting them makes the check
                    ' independent of display order, and it also shows that SB9002's DISPLAY line
                    ' is left out.
                    Click(.dgv, RowOf(.dgv, "colbillno", "SB9001"), "colSelect")
                    Assert.Equal({"DISPLAY", "LOAD CELL"}, Shown(.dgv1, "colitemname").OrderBy(Function(x) x).ToArray())
                    .Close()
                End With
            End Sub)
    End Sub

    <Fact>
    Public Sub SalesListShowsTheBillsAndTheirItems()
        Bill("sales", 9101, "SCALE SHOP", "LOAD CELL", "DISPLAY")
        Bill("sales", 9102, "WEIGH HOUSE", "DISPLAY")
        Act(Sub()
                Menu(F.master2.SalesListToolStripMenuItem1)
                With F.sparessalessearch
                    .dtpFrom.Value = Today.AddDays(-1) : .dtpTo.Value = Today.AddDays(1)
                    .cboDistributer.Text = "All"
                    .btnSearch.PerformClick()
                    Assert.True(RowOf(.dgv, "colbillno", "SB9102") >= 0)
                    ' This selects SB9101 in the same way, so only its two sales lines should
                    ' appear in dgv1.
                    Click(.dgv, RowOf(.dgv, "colbillno", "SB9101"), "colSelect")
                    Assert.Equal({"DISPLAY", "LOAD CELL"}, Shown(.dgv1, "colitemname").OrderBy(Function(x) x).ToArray())
                    .Close()
                End With
            End Sub)
    End Sub
End Class
