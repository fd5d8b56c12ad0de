''' <summary>
''' Masters and settings: company settings, LMO and state masters, staff,
''' price list, bank accounts, sundry creditors/debtors and expense/income ledgers, and the quotation of the machine
''' models, each opened from master1's menu.
''' </summary>
<Collection("program")>
Public Class MastersJobsTests
    Inherits JobsTest
    ''' <summary>
    ''' xUnit builds a new instance of the class for every Fact, so Jobs runs before each test here
    ''' and every test starts after it.
    ''' </summary>
    Public Sub New()
        Jobs()
    End Sub

    <Fact>
    Public Sub CompanySettingsAreSaved()
        Act(Sub()
                   Menu(F.master1.CompanySettingsToolStripMenuItem)
                   ' Typed in small letters; the check after this Act expects PrintName stored as
                   ' ACME SCALES.
                   F.CompanySettings.txtPrintName.Text = "acme scales"
                   ' txt8D holds the Form 8 invoice start; the query after this Act reads it back
                   ' from form8invoicestart as 101.
                   F.CompanySettings.txt8D.Text = "101"
                   F.CompanySettings.btnSubmit.PerformClick()
                   ' The message is checked inside the same Act, while the form is still open.
                   Assert.Contains("Successfully updated the settings", Ui.Messages)
                   F.CompanySettings.Close()
               End Sub)
        Assert.Equal("ACME SCALES", Scalar("select PrintName from companymaster where status=0"))
        ' CLng lets the check pass whatever numeric type the column comes back as; 101L is
        ' compared as a Long.
        Assert.Equal(101L, CLng(Scalar("select form8invoicestart from companymaster where status=0")))
        ' A print name sends the sales invoices to the pre-printed layouts; the jobs company prints on plain paper.
        Act(Sub()
                   Menu(F.master1.CompanySettingsToolStripMenuItem)
                   F.CompanySettings.txtPrintName.Text = ""
                   F.CompanySettings.btnSubmit.PerformClick()
                   F.CompanySettings.Close()
               End Sub)
        ' An emptied invoice start is refused with a message, and the stored one stays.
        Act(Sub()
                   Menu(F.master1.CompanySettingsToolStripMenuItem)
                   F.CompanySettings.txt8D.Text = ""
                   F.CompanySettings.btnSubmit.PerformClick()
                   ' This only holds if Ui.Messages no longer carries the success message from the
                   ' two earlier submits, so the refused submit must add none of its own.
                   Assert.DoesNotContain("Successfully updated the settings", Ui.Messages)
                   F.CompanySettings.Close()
               End Sub)
        ' The same 101 as before shows that the refused submit left the stored start unchanged.
        Assert.Equal(101L, CLng(Scalar("select form8invoicestart from companymaster where status=0")))
    End Sub

    <Fact>
    Public Sub LmoAndStatesAreEnteredAndModified()
        Act(Sub()
                   Menu(F.master1.LmoToolStripMenuItem)
                   With F.LmoMaster
                       ' With every box empty, Enter only raises the validation message and stores
                       ' no row.
                       .btnEnter.PerformClick()
                       Assert.Contains("Please enter Lmo", Ui.Messages)
                       ' Two LMOs are entered so that Select has to pick the right one of two
                       ' rows.
                       For Each n In {"LMO NORTH", "LMO SOUTH"}
                           .txtLmo.Text = n : .txtLmoRegion.Text = "CIRCLE" : .txtpanchayath.Text = "PANCH" : .txtlmoaddress.Text = "ADDR" : .txtPhone.Text = "12345"
                           .btnEnter.PerformClick()
                       Next
                       ' RowOf gives the grid row whose lmonme cell is LMO SOUTH; a click on its
                       ' colbtnSelect cell loads that record, so Modify below updates it and the
                       ' check at the end reads phone 999.
                       Click(.dgv, RowOf(.dgv, "lmonme", "LMO SOUTH"), "colbtnSelect")
                       .txtPhone.Text = "999"
                       .btnModify.PerformClick()
                       Assert.Contains("Lmo details modified sucessfully to the database!", Ui.Messages)
                       ' The state button on the LMO form opens F.AddState, which the next block
                       ' uses.
                       .btnstateadd.PerformClick()
                   End With
                   With F.AddState
                       .btnAdd.PerformClick()
                       Assert.Contains("Please Enter state name ", Ui.Messages)
                       ' Typed as goa; the grid and the table are then searched for GOA in
                       ' capitals.
                       .txtstate.Text = "goa" : .txtstatecode.Text = "30"
                       .btnAdd.PerformClick()
                       ' RowOf returns a negative number when no row matches, so >= 0 means the
                       ' new state is listed.
                       Assert.True(RowOf(.dgv, "colcategory", "GOA") >= 0)
                       .Close()
                   End With
               End Sub)
        ' Exactly two: the empty first Enter added none, and Modify changed LMO SOUTH without
        ' adding a third row.
        Assert.Equal(2, CInt(Scalar("select count(*) from lmo_details where status=0 and lmo like 'LMO %'")))
        Assert.Equal("999", Scalar("select phone from lmo_details where lmo='LMO SOUTH'"))
        Assert.Equal("30", Scalar("select state_code from statemaster where state='GOA' and status=0"))
    End Sub

    ''' <summary>Delete on the state master removes the state chosen with Select, where the grid's current row went after.</summary>
    <Fact>
    Public Sub DeleteRemovesTheSelectedStateNotTheGridsCurrentRow()
        Dim a = "STA" & Stamp, b = "STB" & Stamp
        Act(Sub()
                   Menu(F.master1.LmoToolStripMenuItem)
                   F.LmoMaster.btnstateadd.PerformClick()
                   With F.AddState
                       For Each n In {a, b}
                           ' Both states get code 99, so only the name tells them apart.
                           .txtstate.Text = n : .txtstatecode.Text = "99"
                           .btnAdd.PerformClick()
                       Next
                       Click(.dgv, RowOf(.dgv, "colcategory", a), "colbtnSelect")
                       ' A click on another state's row moves the grid's current row; the boxes still show the selected state.
                       Click(.dgv, RowOf(.dgv, "colcategory", b), "colcategory")
                       ' The boxes still hold a after the click on b's row, so the next press acts
                       ' on a.
                       Assert.Equal(a, .txtstate.Text)
                       ' After Select this button removes the selected state: a's status becomes 1
                       ' and b's stays 0, as checked after the Act.
                       .btnAdd.PerformClick()
                       .Close()
                   End With
                   F.LmoMaster.Close()
               End Sub)
        ' The status bit reads True for a removed state, so a gives True and b gives False.
        Assert.True(CBool(Scalar("select status from statemaster where state=@p0", a)))
        Assert.False(CBool(Scalar("select status from statemaster where state=@p0", b)))
    End Sub

    ''' <summary>Modify GST of the machine master lists the opening stock already taxed for the company's state.</summary>
    <Fact>
    Public Sub ModifyGstListsTheTaxedOpeningStockOfTheCompanysState()
        ' An opening-stock row ('op') taxed in KERALA, with CGST 9 plus SGST 9 giving TAXper 18.
        Exec("insert into machine_stock(code,company,model,status,stocktype,state,CGST,SGST,TAXper) values('GSTM1','GSTMAKE','GM-1',0,'op','KERALA',9,9,18)")
        ' Finally deletes the inserted row even when an assertion fails, so later tests in the
        ' program collection never find it.
        Try
            Act(Sub()
                       Menu(F.master1.MachineToolStripMenuItem)
                       F.machinemaster.btngstmodi.PerformClick()
                       With F.AddGST
                           ' The state box opens on the company's state, and the inserted row was
                           ' taxed for that same state.
                           Assert.Equal("KERALA", .cmbstate.Text)
                           ' Column1 shows company and model joined by a comma, GSTMAKE,GM-1.
                           Assert.True(RowOf(.dgv, "Column1", "GSTMAKE,GM-1") >= 0)
                           .Close()
                       End With
                       F.machinemaster.Close()
                   End Sub)
        Finally
            Exec("delete from machine_stock where company='GSTMAKE'")
        End Try
    End Sub

    <Fact>
    Public Sub StaffAreEnteredAndModified()
        Act(Sub()
                   Menu(F.master1.StaffToolStripMenuItem)
                   With F.engineermaster
                       ' A press with no name only raises the validation message.
                       .bntAdd.PerformClick()
                       Assert.Contains("please enter name ", Ui.Messages)
                       For Each n In {"ANIL", "BINU"}
                           ' SelectedIndex 1 picks the second designation in the list, the same
                           ' one for both engineers.
                           .txtName.Text = n : .txtphone.Text = "9847" : .txtdesignation.SelectedIndex = 1 : .txtaddress.Text = "ADDR"
                           .bntAdd.PerformClick()
                       Next
                       ' Select on BINU's row makes Modify change that record; the final check
                       ' reads NEW ADDR back for BINU.
                       Click(.dgv, RowOf(.dgv, "colcomn", "BINU"), "colbtnSelect")
                       .txtaddress.Text = "NEW ADDR"
                       .bntModify.PerformClick()
                       Assert.Contains("Data modified successfully", Ui.Messages)
                       .Close()
                   End With
               End Sub)
        ' Two rows, not three: Modify updated BINU in place.
        Assert.Equal(2, CInt(Scalar("select count(*) from service_engineer_details where status=0 and empname in ('ANIL','BINU')")))
        Assert.Equal("NEW ADDR", Scalar("select address from service_engineer_details where empname='BINU'"))
    End Sub

    ''' <summary>Delete on the staff master copies the deleted engineer's row to the online database.</summary>
    <Fact>
    Public Sub StaffDeleteIsCopiedOnline()
        ' Connection string for a fresh database named ONLINE plus Stamp on the local SQL Server,
        ' signed in with Windows authentication.
        Dim online = "Data Source=.;Initial Catalog=ONLINE" & Stamp & ";Integrated Security=True"
        ' The database is created through master, because the new catalog does not exist yet and
        ' cannot be connected to.
        ExecOn("Data Source=.;Initial Catalog=master;Integrated Security=True", "create database ONLINE" & Stamp)
        ' The online table starts empty, so the final count of 1 shows that only the deleted
        ' engineer was copied.
        ExecOn(online, "create table SERVICE_ENGINEER_DETAILS(SLNO bigint, empCode varchar(500), dateofjoining datetime, EmpName varchar(500), Address varchar(2000), Phone varchar(100), Mob varchar(100), designation varchar(500), status bit)")
        ' Declared outside the lambdas so that the worker picked up inside Act can still be waited
        ' on after Act returns.
        Dim worker As ComponentModel.BackgroundWorker = Nothing
        Act(Sub()
                   Menu(F.master1.StaffToolStripMenuItem)
                   With F.engineermaster
                       For Each n In {"CHANDRAN", "DEVAN"}
                           .txtName.Text = n : .txtphone.Text = "9847" : .txtdesignation.SelectedIndex = 1 : .txtaddress.Text = "ADDR"
                           .bntAdd.PerformClick()
                       Next
                   End With
               End Sub)
        ' onlinecon is set only after the two adds, so those adds ran with no online connection in
        ' the settings.
        Scalar("update companymaster set onlinecon=@p0 where status=0", online)
        Try
            Act(Sub()
                       Click(F.engineermaster.dgv, RowOf(F.engineermaster.dgv, "colcomn", "CHANDRAN"), "colbtnSelect")
                       F.engineermaster.bntDelete.PerformClick()
                       ' The copy runs on this form's background worker; keeping a reference to it
                       ' lets the test wait for the copy.
                       worker = F.engineermaster.ProgressBackgroundForOnline1.BackgroundWorker1
                   End Sub)
            ' Polls every 100 ms until the worker reports it is no longer busy, so the asserts
            ' below read the finished copy.
            While worker.IsBusy : Threading.Thread.Sleep(100) : End While
            Act(Sub() F.engineermaster.Close())
        Finally
            ' Runs even if the delete or the wait throws, so later tests run with onlinecon set
            ' back.
            Exec("update companymaster set onlinecon='' where status=0")
        End Try
        ' The copied row keeps status 1, the deleted mark, and names CHANDRAN rather than DEVAN.
        Assert.Equal("CHANDRAN", ScalarOn(online, "select EmpName from SERVICE_ENGINEER_DETAILS where status=1"))
        Assert.Equal(1, CInt(ScalarOn(online, "select count(*) from SERVICE_ENGINEER_DETAILS")))
    End Sub

    <Fact>
    Public Sub BankAccountsAreSavedAndModified()
        Act(Sub()
                   Menu(F.master1.BankCreationToolStripMenuItem)
                   With F.Bankcreation
                       ' With every box empty, Add only raises the validation message.
                       .btnadd.PerformClick()
                       Assert.Contains("Please enter the bank name!", Ui.Messages)
                       For Each n In {"CANARA", "FEDERAL"}
                           ' Each account number is built from the bank name, e.g. CANARA-1, and
                           ' the opening amount is 5000.
                           .txtbname.Text = n : .txtplace.Text = "KOCHI" : .txtaccno.Text = n & "-1" : .txtiamt.Text = "5000"
                           .btnadd.PerformClick()
                       Next
                       ' Select on FEDERAL's row makes Modify below change its amount from 5000 to
                       ' 7000.
                       Click(.dgv, RowOf(.dgv, "colbank", "FEDERAL"), "colselect")
                       .txtiamt.Text = "7000"
                       .btnmodify.PerformClick()
                       Assert.Contains("Records modified successfully!", Ui.Messages)
                       ' An account number typed in small letters is found again when it is entered a second time.
                       For k = 1 To 2
                           .txtbname.Text = "SIB" : .txtplace.Text = "KOCHI" : .txtaccno.Text = "sib-1" : .txtiamt.Text = "3000"
                           .btnadd.PerformClick()
                       Next
                       Assert.Contains("Bank details already entered!", Ui.Messages)
                       .Close()
                   End With
               End Sub)
        Assert.Equal(2, CInt(Scalar("select count(*) from bankcreation where status=0 and bname in ('CANARA','FEDERAL')")))
        Assert.Equal(1, CInt(Scalar("select count(*) from bankcreation where status=0 and bname='SIB'")))
        ' iamt is compared as a Double, so 7000 must come back whatever numeric column type holds
        ' it.
        Assert.Equal(7000.0, CDbl(Scalar("select iamt from bankcreation where bname='FEDERAL' and status=0")))
    End Sub

    <Fact>
    Public Sub SundryCreditorsAndDebtorsAreEnteredModifiedAndListed()
        Act(Sub()
                   Menu(F.master1.SundryCreditorsToolStripMenuItem)
                   ' One form serves both menus: the creditors entered here are listed in
                   ' dgvdebitor, and the debtors entered later in dgvcreditor.
                   With F.sundrydetailsOld
                       .bnEnter.PerformClick()
                       Assert.Contains("Please enter name", Ui.Messages)
                       For Each n In {"KAY DISTRIBUTORS", "JAY AGENCIES"}
                           ' Creditors get a credit limit of 0 and the debtors below get 1000.
                           .txtname.Text = n : .txtBalance.Text = "1500" : .txtCreditLimit.Text = "0"
                           .bnEnter.PerformClick()
                       Next
                       Assert.True(RowOf(.dgvdebitor, "colname", "JAY AGENCIES") >= 0)
                   End With
                   ' ToolStripMenuItem5 opens the same form for debtors, which the final query
                   ' reads as type 'Debtor'.
                   Menu(F.master1.ToolStripMenuItem5)
                   With F.sundrydetailsOld
                       For Each n In {"RAVI", "RAJU"}
                           .txtname.Text = n : .txtBalance.Text = "200" : .txtCreditLimit.Text = "1000"
                           .bnEnter.PerformClick()
                       Next
                       ' Modify after Select keeps the debtor's limit (checked below).
                       Click(.dgvcreditor, RowOf(.dgvcreditor, "colName1", "RAJU"), "colselect1")
                       ' Only the balance changes, from 200 to 250; the limit box keeps what
                       ' Select loaded.
                       .txtBalance.Text = "250"
                       .btnmodify.PerformClick()
                       Assert.Contains("Account details modified successfully to the database", Ui.Messages)
                       ' Setting the search text filters the grid straight away: RAV matches RAVI
                       ' and not RAJU, so one row remains once the grid's new row is left out.
                       .txtsearch.Text = "RAV"
                       Assert.Equal(1, .dgvcreditor.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                       .Close()
                   End With
               End Sub)
        Assert.Equal(2, CInt(Scalar("select count(*) from sundry_details where type='Creditor' and name in ('KAY DISTRIBUTORS','JAY AGENCIES')")))
        Assert.Equal(1000.0, CDbl(Scalar("select creditlimit from sundry_details where type='Debtor' and name='RAJU'")))
    End Sub

    <Fact>
    Public Sub ExpenseAndIncomeLedgersAreCreatedAndSearched()
        Act(Sub()
                   Menu(F.master1.CreditorToolStripMenuItem)
                   ' The Creditor menu opens sundrydetails, a different form from
                   ' sundrydetailsOld; its entries are stored in sundry_details as type
                   ' 'Pmt_Creditor'.
                   With F.sundrydetails
                       .bnEnter.PerformClick()
                       Assert.Contains("Please enter name", Ui.Messages)
                       For Each n In {"RENT", "POWER"}
                           .txtname.Text = n : .txtBalance.Text = "100" : .txtCreditLimit.Text = "0"
                           .bnEnter.PerformClick()
                       Next
                   End With
                   ' The same form opened from the Debtor menu stores its entries in salesaccounts
                   ' with typ 1, as the last query checks.
                   Menu(F.master1.DebtorToolStripMenuItem)
                   With F.sundrydetails
                       For Each n In {"COMMISSION", "INTEREST"}
                           .txtname.Text = n : .txtBalance.Text = "50" : .txtCreditLimit.Text = "0"
                           .bnEnter.PerformClick()
                       Next
                       .txtsearch.Text = "COM"
                       ' COM matches COMMISSION only; cell 1 of each row holds the ledger name,
                       ' and the grid's new row is skipped.
                       Assert.Equal({"COMMISSION"}, .dgvcreditor.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray())
                       .Close()
                   End With
               End Sub)
        Assert.Equal(2, CInt(Scalar("select count(*) from sundry_details where type='Pmt_Creditor' and name in ('RENT','POWER')")))
        Assert.Equal(2, CInt(Scalar("select count(*) from salesaccounts where typ=1 and distributer in ('COMMISSION','INTEREST')")))
    End Sub

    ''' <summary>Import Details saves a sheet row whose unit, stamping charge and HSN cells are empty.</summary>
    <Fact>
    Public Sub ImportSavesAMachineWithEmptyCells()
        Dim sheet As New DataTable
        ' Fourteen columns F1 to F14; F7 and F12 (k = 6 and 11) are typed Double and the others
        ' String.
        For k = 0 To 13 : sheet.Columns.Add("F" & (k + 1), If(k = 6 OrElse k = 11, GetType(Double), GetType(String))) : Next
        ' Three cells, F4, F12 and F14, are DBNull, and F12 is one of the Double-typed columns, so
        ' an empty numeric cell is covered as well as empty text.
        sheet.Rows.Add("IMPCO", "IMP-1", "30", DBNull.Value, "5", "G", 1, "100", "G", "30", "KG", DBNull.Value, "III", DBNull.Value)
        Act(Sub()
                   Menu(F.master1.ImportDetailsToolStripMenuItem)
                   ' The table is bound straight to the grid as its DataSource, so no workbook has
                   ' to be read.
                   F.ImportIems.dgv.DataSource = sheet
                   F.ImportIems.Button2.PerformClick()
                   F.ImportIems.Close()
               End Sub)
        ' Each empty cell is expected back as empty text for the saved company and model.
        Assert.Equal("", Scalar("select capacitymeasure from mechine_details where company='IMPCO' and model='IMP-1'"))
        Assert.Equal("", Scalar("select hsn from mechine_details where company='IMPCO' and model='IMP-1'"))
    End Sub

    <Fact>
    Public Sub QuotationListsTheMachineModelsAtTheirSellingPrice()
        Act(Sub()
                   Menu(F.master1.MachineToolStripMenuItem)
                   With F.machinemaster
                       For Each m In {"QT-1", "QT-2"}
                           ' QT-1 is priced 12000 and QT-2 15000, both with capacity 60 and
                           ' measure KG.
                           .txtcompany.Text = "AVERY" : .txtmodel.Text = m : .txtcapacity.Text = "60" : .txtcapacitymeasure.Text = "KG" : .txtsprice.Text = If(m = "QT-1", "12000", "15000")
                           .bntAdd.PerformClick()
                       Next
                       .Close()
                   End With
                   ' The quotation opens in F.PrintPriview, whose viewer is read through
                   ' PrintsAndTaxTests.Report.
                   Menu(F.master1.QuatationToolStripMenuItem)
                   Dim v = F.PrintPriview.CrystalReportViewer1
                   ' Zip pairs the model and price columns row by row, so they must come in the
                   ' same order; Val turns the price text into a number, so a decimal form such as
                   ' 12000.00 still gives QT-1=12000.
                   Dim rows = PrintsAndTaxTests.Report(v, "model").Zip(PrintsAndTaxTests.Report(v, "price"), Function(m, p) m & "=" & Val(p)).ToArray()
                   Assert.Contains("QT-1=12000", rows)
                   Assert.Contains("QT-2=15000", rows)
                   ' The capacity column joins the value and the measure, 60 and KG, into 60 KG.
                   Assert.Contains("60 KG", PrintsAndTaxTests.Report(v, "capacity"))
                   ' Every row of the qty column must read 1.
                   Assert.All(PrintsAndTaxTests.Report(v, "qty"), Sub(q) Assert.Equal("1", q))
                   F.PrintPriview.Close()
               End Sub)
    End Sub
End Class
