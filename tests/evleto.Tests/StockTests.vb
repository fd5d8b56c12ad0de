''' <summary>
''' Machine master, opening stock, manufacturing and spares transfers, tried as a new
''' user would: signed into the company of this run, each job is opened from its menu and driven
''' through its form.
''' </summary>
<Collection("program")>
Public Class StockTests
    ''' <summary>
    ''' This flag is shared, so the seed data in SignIn is written once per test run and not once
    ''' per test instance.
    ''' </summary>
    Private Shared seeded As Boolean

    ''' <summary>
    ''' Forwards to Session.F so the tests reach the program's forms by name.
    ''' </summary>
    Private Shared ReadOnly Property F As evleto.My.MyProject.MyForms
        Get
            Return Session.F
        End Get
    End Property

    Private Shared Function Scalar(sql As String) As Object
        Return Session.Scalar(sql)
    End Function

    ''' <summary>
    ''' Signs in (master1, or master2 for the spares jobs). The first time, what a new user enters
    ''' before these jobs: a financial year, two engineers and two spares with opening stock.
    ''' </summary>
    Private Shared Sub SignIn(Optional spares As Boolean = False)
        ' Every question dialog met during sign-in is answered Yes.
        Ui.Answer = DialogResult.Yes
        ' With spares True the session signs into master2; otherwise it signs into master1.
        Ui.Run(Sub() Session.SignInTo("SK", spares))
        If Not seeded Then
            FinancialYear()
            Exec("insert into SERVICE_ENGINEER_DETAILS(empCode,EmpName,status) values('E1','RAVI',0)",
                 "insert into SERVICE_ENGINEER_DETAILS(empCode,EmpName,status) values('E2','MANU',0)")
            For Each it In {"LOADCELL", "DISPLAY"}
                ' The item code is the first two letters of the name: LOADCELL gives LO and
                ' DISPLAY gives DI. Each item starts with 50 in batch B1OP, bought at 100 and sold
                ' at 150.
                Exec("insert into sparesmaster(itemcode,itemname,purchaseprice,salesprice,tax,category,subcategory,status) values('" & it.Substring(0, 2) & "','" & it & "',100,150,18,'PARTS','SCALE',0)",
                     "insert into spares_stock(itemname,itemcode,quantity,status,batchcode,pprice,sprice,category,subcategory) values('" & it & "','" & it.Substring(0, 2) & "',50,0,'B1OP',100,150,'PARTS','SCALE')")
            Next
            seeded = True
        End If
        ' Messages are cleared after sign-in, so Assert.Contains in a test sees only the messages
        ' that test raised.
        Ui.ClearMessages()
    End Sub

    Private Shared Sub Machine(make As String, model As String)
        ' The machine code is make and model joined, so "FSCO" and "FS-1" give "FSCOFS-1", the
        ' code used in the finished stock test.
        Exec("insert into mechine_details(mecode,company,model,capacity,capacitymeasure,status) values('" & make & model & "','" & make & "','" & model & "','30','KG',0)")
    End Sub

    <Fact>
    Public Sub MachineIsAddedModifiedAndRemovedAndADuplicateRefused()
        SignIn()
        Ui.Run(Sub()
                   F.master1.MachineToolStripMenuItem.PerformClick()
                   With F.machinemaster
                       .txtcompany.Text = "AVERY" : .txtmodel.Text = "AV-1" : .txtcapacity.Text = "60" : .txtcapacitymeasure.Text = "KG" : .txtpprice.Text = "9000"
                       .bntAdd.PerformClick()
                       .txtcompany.Text = "AVERY" : .txtmodel.Text = "AV-1"
                       ' The same company and model are entered again, so the second add must be
                       ' refused with the duplicate message.
                       .bntAdd.PerformClick()
                       Assert.Contains("The manufacturar with the model already entered !,Please try another model", Ui.Messages)
                       .bntclear.PerformClick()
                       ' Clicking the select button on the AV-1 row loads it into the fields; only
                       ' the model is then changed.
                       ClickCell(.dgv, "btnselect", RowOf(.dgv, "colmodel", "AV-1"))
                       .txtmodel.Text = "AV-2"
                       .bntModify.PerformClick()
                       ' The modify must keep the capacity of 60 entered at add time.
                       Assert.Equal(1, CInt(Scalar("select count(*) from mechine_details where company='AVERY' and model='AV-2' and capacity='60' and status=0")))
                       ClickCell(.dgv, "btnselect", RowOf(.dgv, "colmodel", "AV-2"))
                       .bntDelete.PerformClick()
                       Assert.Equal(-1, RowOf(.dgv, "colcompany", "AVERY"))
                       .Close()
                   End With
               End Sub)
        ' After the delete no row for AVERY keeps status=0.
        Assert.Equal(0, CInt(Scalar("select count(*) from mechine_details where company='AVERY' and status=0")))
    End Sub

    ''' <summary>Both company settings: quantities without serial numbers, and one serial per machine.</summary>
    <Fact>
    Public Sub OpeningStockOfTwoMachinesShowsInTheStockReport()
        SignIn()
        Machine("OPCO", "OP-1")
        Machine("OPCO", "OP-2")
        Ui.Run(Sub()
                   ' With Purch_Without_Slno=1 the menu opens OpeningStockEntry, which takes a
                   ' quantity; with 0, at the second click below, it opens OpeningStockEntryOld,
                   ' which takes one serial.
                   Exec("update companymaster set Purch_Without_Slno=1")
                   F.master1.OpeningStockToolStripMenuItem.PerformClick()
                   With F.OpeningStockEntry
                       .cbocompany.Text = "OPCO" : .cbomodel.Text = "OP-1" : .txtQty.Text = "1" : .txtPPrice.Text = "4000" : .txtSPrice.Text = "5000" : .txttax.Text = "18"
                       .btnAdd.PerformClick()
                       .btnSave.PerformClick()
                       .Close()
                   End With
                   Exec("update companymaster set Purch_Without_Slno=0")
                   F.master1.OpeningStockToolStripMenuItem.PerformClick()
                   With F.OpeningStockEntryOld
                       .cbocompany.Text = "OPCO" : .cbomodel.Text = "OP-2" : .txtSLNo.Text = "SN-77" : .txtPPrice.Text = "4000" : .txtSPrice.Text = "5000" : .txttax.Text = "18"
                       .btnAdd.PerformClick()
                       .btnSave.PerformClick()
                       .Close()
                   End With
                   F.master1.ReportToolStripMenuItem.PerformClick()
                   With F.StockReport
                       ' The serial is looked up in the third column, whatever its name.
                       Assert.NotEqual(-1, RowOf(.dgv1, .dgv1.Columns(2).Name, "SN-77"))
                       ' One row from each entry form gives 2 rows for OPCO.
                       Assert.Equal(2, .dgv1.Rows.Cast(Of DataGridViewRow).Count(Function(r) (r.Cells(0).Value & "") = "OPCO"))
                       .Close()
                   End With
               End Sub)
        ' Both opening stock entries must each leave a stamping_details row with status 0.
        Assert.Equal(2, CInt(Scalar("select count(*) from stamping_details where company='OPCO' and status=0")))
    End Sub

    <Fact>
    Public Sub ProductOfTwoItemsIsDefined()
        SignIn()
        Machine("PMCO", "PM-1")
        Ui.Run(Sub()
                   F.master1.ProductMasterToolStripMenuItem.PerformClick()
                   With F.ManufacturingMaster
                       .cbomake.Text = "PMCO" : .cbomodel.Text = "PM-1"
                       For Each it In {"LOADCELL", "DISPLAY"}
                           ' Each of the two items is added with quantity 2, so the product's
                           ' items sum to 2+2=4.
                           .cboCategory.Text = "PARTS" : .cboSubCategory.Text = "SCALE" : .cboItem.Text = it : .txtQty.Text = "2"
                           .btnAddItem.PerformClick()
                       Next
                       .bntAdd.PerformClick()
                       Assert.NotEqual(-1, RowOf(.dgv, "colmodel", "PM-1"))
                       .Close()
                   End With
               End Sub)
        Assert.Equal(4.0, CDbl(Scalar("select sum(r.qty) from ROWMATERIALDETAILS r, MANUFACTURINGPRODUCTMASTER p where r.productcode=p.productcode and p.model='PM-1' and r.status=0")))
    End Sub

    ''' <summary>
    ''' Builds a product straight in the tables: a machine, a product row under the given code, and
    ''' one LOADCELL and one DISPLAY per unit.
    ''' </summary>
    Private Shared Sub Product(make As String, model As String, code As String)
        Machine(make, model)
        Exec("insert into MANUFACTURINGPRODUCTMASTER(Machinecode,make,model,capacity,productcode,status) values('" & make & model & "','" & make & "','" & model & "','30 KG','" & code & "',0)")
        For Each it In {"LOADCELL", "DISPLAY"}
            Exec("insert into ROWMATERIALDETAILS(Productcode,Sparesname,Itemcode,Qty,Machinecode,CATEGORY,SUBCATEGORY,status) values('" & code & "','" & it & "','" & it.Substring(0, 2) & "',1,'" & make & model & "','PARTS','SCALE',0)")
        Next
    End Sub

    ''' <summary>Both settings: from the spares stock, and engineer wise from the engineer's stock.</summary>
    <Fact>
    Public Sub ProductionEntryConsumesTheProductItems()
        SignIn()
        Product("PECO", "PE-1", "PPE1")
        ' MANU gets 5 of each item so the engineer-wise run has stock to draw from.
        Exec("insert into eng_stock(category,subcategory,itemname,batchcode,trn_qty,used_qty,engname) values('PARTS','SCALE','LOADCELL','B1OP',5,0,'MANU')",
             "insert into eng_stock(category,subcategory,itemname,batchcode,trn_qty,used_qty,engname) values('PARTS','SCALE','DISPLAY','B1OP',5,0,'MANU')")
        ' The starting LOADCELL quantity is read rather than taken as the seeded 50, since other
        ' tests can change spares_stock.
        Dim before = CInt(Scalar("select quantity from spares_stock where itemname='LOADCELL'"))
        Ui.Run(Sub()
                   ' mf_engineer_wise=0 opens Manufacturing_Items, which takes the items from
                   ' spares_stock; 1 opens Manufacturing_ItemsOld, which takes them from the
                   ' chosen engineer's stock.
                   Exec("update companymaster set mf_engineer_wise=0")
                   F.master1.ManufacturingToolStripMenuItem.PerformClick()
                   With F.Manufacturing_Items
                       .cbomake.Text = "PECO" : .cbomodel.Text = "PE-1" : .txtQty.Text = "3"
                       .btnLoad.PerformClick()
                       .btnSave.PerformClick()
                       .Close()
                   End With
                   Exec("update companymaster set mf_engineer_wise=1")
                   F.master1.ManufacturingToolStripMenuItem.PerformClick()
                   With F.Manufacturing_ItemsOld
                       .cboEngineer.Text = "MANU" : .cbomake.Text = "PECO" : .cbomodel.Text = "PE-1" : .txtQty.Text = "2"
                       .btnLoad.PerformClick()
                       .btnSave.PerformClick()
                       .Close()
                   End With
                   F.master1.ManufacturedStockReportToolStripMenuItem.PerformClick()
                   With F.ManufacturedStockReport
                       ' The two runs make 3 + 2 = 5 units of PE-1.
                       Assert.Equal(5, .dgv.Rows.Cast(Of DataGridViewRow).Where(Function(r) (r.Cells("colmodel").Value & "") = "PE-1").Sum(Function(r) CInt(r.Cells("colQty").Value)))
                       .Close()
                   End With
               End Sub)
        ' One LOADCELL per unit times 3 units takes 3 from spares_stock; the engineer-wise run
        ' must not touch it.
        Assert.Equal(before - 3, CInt(Scalar("select quantity from spares_stock where itemname='LOADCELL'")))
        ' The engineer-wise run of 2 units uses 2 of MANU's DISPLAY.
        Assert.Equal(2, CInt(Scalar("select used_qty from eng_stock where engname='MANU' and itemname='DISPLAY'")))
        Assert.Equal(5.0, CDbl(Scalar("select sum(qty) from MANUFACTURINGMASTER where model='PE-1'")))
        ' Each run uses two items at 1 per unit, so 3×2 + 2×2 = 10.
        Assert.Equal(10.0, CDbl(Scalar("select sum(d.qty) from MANUFACTURIGDETAILS d, MANUFACTURINGMASTER m where d.mid=m.mid and m.model='PE-1'")))
    End Sub

    ''' <summary>Both settings: a quantity without serial numbers, and one serial per machine.</summary>
    <Fact>
    Public Sub FinishedStockEntryMovesTheProductIntoStock()
        SignIn()
        Product("FSCO", "FS-1", "PFS1")
        ' A manufactured batch FSM1 of 3 units is seeded with one item line priced at 100.
        Exec("insert into MANUFACTURINGMASTER(Mid,mdate,machinecode,productcode,machinename,model,Capacity,Qty,status) values('FSM1','" & Today.ToString("yyyy-MM-dd") & "','FSCOFS-1','PFS1','FSCO','FS-1','30 KG',3,0)",
             "insert into MANUFACTURIGDETAILS(itemcode,itemname,batchcode,qty,mid,productcode,dom,pprice,status) values('LO','LOADCELL','B1OP',3,'FSM1','PFS1','" & Today.ToString("yyyy-MM-dd") & "',100,0)")
        Ui.Run(Sub()
                   Exec("update companymaster set Purch_Without_Slno=1")
                   F.master1.ManufacturedStockEntryToolStripMenuItem.PerformClick()
                   With F.ManufacturedStockEntry
                       ' Two of the three units go into stock as a quantity, without serial
                       ' numbers.
                       .cboMid.Text = "FSM1" : .txtQty.Text = "2" : .txtSPrice.Text = "900"
                       .btnAdd.PerformClick()
                       .btnSave.PerformClick()
                       .Close()
                   End With
                   Exec("update companymaster set Purch_Without_Slno=0")
                   F.master1.ManufacturedStockEntryToolStripMenuItem.PerformClick()
                   With F.ManufacturedStockEntryOld
                       ' The old form takes one unit under the serial FS-SN1.
                       .cboMid.Text = "FSM1" : .txtSLNo.Text = "FS-SN1" : .txtSPrice.Text = "900"
                       .btnAdd.PerformClick()
                       .btnSave.PerformClick()
                       .Close()
                   End With
                   F.master1.ReportToolStripMenuItem.PerformClick()
                   With F.StockReport
                       .cboStocktype.Text = "Manufactured_Stock"
                       ' 2 from the first form and 1 from the second give 3 rows.
                       Assert.Equal(3, .dgv1.Rows.Cast(Of DataGridViewRow).Count(Function(r) (r.Cells(0).Value & "") = "FSCO"))
                       .Close()
                   End With
               End Sub)
        ' All three stock rows carry the MF type, batch FSM1 and the purchase price 100 from the
        ' seeded item line.
        Assert.Equal(3, CInt(Scalar("select count(*) from machine_stock where stocktype='MF' and batchcode='FSM1' and p_price=100")))
        ' The batch quantity falls 3 − 2 − 1 = 0.
        Assert.Equal(0.0, CDbl(Scalar("select qty from MANUFACTURINGMASTER where mid='FSM1'")))
    End Sub

    <Fact>
    Public Sub SparesAreTransferredAndMoreThanTheStockRefused()
        SignIn(spares:=True)
        Dim before = CInt(Scalar("select quantity from spares_stock where itemname='DISPLAY'"))
        Ui.Run(Sub()
                   F.master2.StockTransferToolStripMenuItem.PerformClick()
                   With F.StockTransfer
                       .cbopurpose.Text = "SHOWROOM" : .cboCategory.Text = "PARTS" : .cboSubCategory.Text = "SCALE" : .cboItem.Text = "DISPLAY" : .cboBatch.Text = "B1OP"
                       ' One more than the current stock is refused before the valid quantity of 2
                       ' is added.
                       .txtQty.Text = CStr(before + 1)
                       .btnAdd.PerformClick()
                       Assert.Contains("Quantity more than stock", Ui.Messages)
                       .txtQty.Text = "2"
                       .btnAdd.PerformClick()
                       .btnSubmit.PerformClick()
                       .Close()
                   End With
                   F.master2.StockTransferReportToolStripMenuItem.PerformClick()
                   With F.StocktransferReportNew
                       .btnsearch.PerformClick()
                       Assert.NotEqual(-1, RowOf(.dgviewitem, "colpurpose", "SHOWROOM"))
                       .Close()
                   End With
               End Sub)
        ' Only the accepted 2 leave the spares stock; the refused line takes nothing.
        Assert.Equal(before - 2, CInt(Scalar("select quantity from spares_stock where itemname='DISPLAY'")))
    End Sub

    <Fact>
    Public Sub SparesGoToAnEngineerBetweenEngineersAndBack()
        SignIn(spares:=True)
        Ui.Run(Sub()
                   F.master2.StockToEnggToolStripMenuItem.PerformClick()
                   With F.StkTransferToEngg
                       ' Here the purpose combo takes the engineer's name; RAVI receives 4
                       ' LOADCELL.
                       .cbopurpose.Text = "RAVI" : .cboCategory.Text = "PARTS" : .cboSubCategory.Text = "SCALE" : .cboItem.Text = "LOADCELL" : .cboBatch.Text = "B1OP" : .txtQty.Text = "4"
                       .btnAdd.PerformClick()
                       .btnSubmit.PerformClick()
                       .Close()
                   End With
                   ' Each move is from, to and quantity: RAVI gives 3 to MANU, then MANU gives 1
                   ' back.
                   For Each move In {({"RAVI", "MANU", "3"}), ({"MANU", "RAVI", "1"})}
                       F.master2.StockToAnotherEnggToolStripMenuItem.PerformClick()
                       With F.StkTransferToOther
                           .cboFrom.Text = move(0) : .cboTo.Text = move(1) : .cboCategory.Text = "PARTS" : .cboSubCategory.Text = "SCALE" : .cboItem.Text = "LOADCELL" : .cboBatch.Text = "B1OP" : .txtQty.Text = move(2)
                           .btnAdd.PerformClick()
                           .btnSubmit.PerformClick()
                           .Close()
                       End With
                   Next
                   F.master2.EnggToolStripMenuItem.PerformClick()
                   With F.Engg_Stock
                       .cboEngineer.Text = "RAVI"
                       .txtItem.Text = "LOADCELL"
                       .btnSearch.PerformClick()
                       ' RAVI's balance in batch B1OP is 4 − 3 + 1 = 2.
                       Assert.Equal(2, CInt(.dgv.Rows(RowOf(.dgv, "colBatch", "B1OP")).Cells("colBal").Value))
                       .Close()
                   End With
                   F.master2.EnggStockReportToolStripMenuItem.PerformClick()
                   With F.StocktransferReportNew
                       .btnsearch.PerformClick()
                       Assert.NotEqual(-1, RowOf(.dgviewitem, "colpurpose", "RAVI"))
                       .Close()
                   End With
               End Sub)
        ' MANU's transferred quantity is 3 received less 1 sent back, which is 2.
        Assert.Equal(2, CInt(Scalar("select trn_qty from eng_stock where engname='MANU' and itemname='LOADCELL'")))
    End Sub

    ''' <summary>A machine in stock is transferred out for a demo, then returned.</summary>
    <Fact>
    Public Sub StockReturnListShowsAReturnedMachine()
        SignIn()
        Machine("SRCO", "SR-1")
        ' The machine is put in stock with a stamping row, so both the transfer and the return can
        ' be saved.
        Exec("insert into machine_stock(code,company,model,meslno,status,soldstatus,stocktype,machine_id) values('SRCOSR-1','SRCO','SR-1','SR-SN1',0,0,'op','M9001')",
             "insert into stamping_details(code,company,model,meslno,capacity,machine_id) values('SRCOSR-1','SRCO','SR-1','SR-SN1','30 KG','M9001')")
        Ui.Run(Sub()
                   ' Both menu items are hidden (master1.MenuLayout.vb); the forms are opened as their handlers do.
                   For Each type In {"Stock_Transfer", "Stock_Return"}
                       F.machineStockTransfer.MdiParent = F.master1
                       F.machineStockTransfer.Show()
                       With F.machineStockTransfer
                           ' The same form serves both jobs; the type selects transfer or return,
                           ' so the serial first goes out and then comes back.
                           .cboType.Text = type
                           .txtPurpose.Text = "DEMO" : .txtName.Text = "CUSTOMER A"
                           .cbocompany.Text = "SRCO" : .cbomodel.Text = "SR-1" : .txtSlno.Text = "SR-SN1" : .txtTax.Text = "0" : .txtPPrice.Text = "100" : .txtSPrice.Text = "200"
                           .btnEnter.PerformClick()
                           .btnSubmit.PerformClick()
                           .Close()
                       End With
                   Next
                   F.MachineStockReturnReport.MdiParent = F.master1
                   F.MachineStockReturnReport.Show()
                   With F.MachineStockReturnReport
                       .btnsearch.PerformClick()
                       Assert.NotEqual(-1, RowOf(.dgv, "colMeSlno", "SR-SN1"))
                       .Close()
                   End With
               End Sub)
    End Sub

    ''' <summary>A return of a serial not in stock that cannot be saved (it has no stamping row) leaves no stock row behind.</summary>
    <Fact>
    Public Sub AnUnsavedStockReturnLeavesNoStockRow()
        SignIn()
        Machine("RNCO", "RN-1")
        Ui.Run(Sub()
                   F.machineStockTransfer.MdiParent = F.master1
                   F.machineStockTransfer.Show()
                   With F.machineStockTransfer
                       ' RN-SN1 is never put in machine_stock or stamping_details, so this return
                       ' has no stamping row.
                       .cboType.Text = "Stock_Return"
                       .txtPurpose.Text = "DEMO" : .txtName.Text = "CUSTOMER B"
                       .cbocompany.Text = "RNCO" : .cbomodel.Text = "RN-1" : .txtSlno.Text = "RN-SN1" : .txtTax.Text = "0" : .txtPPrice.Text = "100" : .txtSPrice.Text = "200"
                       .btnEnter.PerformClick()
                       .btnSubmit.PerformClick()
                       Assert.Contains("The details were not saved", Ui.Messages)
                       .Close()
                   End With
               End Sub)
        ' The failed save must not leave a machine_stock row for the serial.
        Assert.Equal(0, CInt(Scalar("select count(*) from machine_stock where meslno='RN-SN1'")))
    End Sub
End Class
