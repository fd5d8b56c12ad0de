Imports System.Reflection

''' <summary>
''' AMC, complaints and service, tried as a new user would: signed into the company of this
''' run, each job is driven through its form from master1's Services menu, with each value of the
''' company setting Machine_Wise_Service where the menu chooses between a form and its Old twin. Before
''' them, what a new user enters first: the company details, a financial year, the cash in hand, the
''' bill type, a machine model, an engineer and a sales executive, and a spare the engineer holds.
''' </summary>
<Collection("program")>
Public Class ServiceTests
    ''' <summary>
    ''' Shared by every test of the class, so the one-time seeding in Prepare runs once per test
    ''' process; xUnit runs the tests of one collection one after another, so tests in the program
    ''' collection do not race on it.
    ''' </summary>
    Private Shared seeded As Boolean

    ''' <summary>
    ''' Every test calls this first: it signs into the SVC company, seeds the first-entry data once,
    ''' then sets Machine_Wise_Service to the case's value, which decides whether the menus open a
    ''' form or its Old twin.
    ''' </summary>
    Private Shared Sub Prepare(machineWise As Boolean)
        Ui.Answer = DialogResult.Yes
        Ui.Run(Sub() Session.SignInTo("SVC"))
        If Not seeded Then
            FinancialYear()
            ' Later tests rely on these rows: the ESSAE DS-215 model of 30 KG, engineer RAVI and
            ' sales executive MANU, and spare SP1, DISPLAY BOARD, sold at 400 with 18 percent tax,
            ' five in stock in batch B1, and five of that batch held by RAVI with none used.
            Exec("update company_master set regaddress='MAIN ROAD',regphone='0471',regmobile='9847000000',regemail='svc@example.com',dealershipno='D1',repairno='R1',issuedate='2024-04-01',t1='',t2='',t3='',t4='',t5='',wmmlno='W1',idno='ID1'",
                 "update companymaster set bill_type='No'",
                 "insert into mechine_details(mecode,company,model,capacity,capacitymeasure,sensitivity,sensmeasure,minvalue,minunit,maxvalue,maxunit,class,stampingcharge,status) values('ME1','ESSAE','DS-215','30','KG','5','G','100','G','30','KG','III',250,0)",
                 "insert into SERVICE_ENGINEER_DETAILS(empCode,dateofjoining,EmpName,Address,Phone,Mob,designation) values('E1','2024-04-01','RAVI','TOWN','0471','9847','ENGINEER')",
                 "insert into SERVICE_ENGINEER_DETAILS(empCode,dateofjoining,EmpName,Address,Phone,Mob,designation) values('E2','2024-04-01','MANU','TOWN','0471','9847','Sales Executive')",
                 "insert into sparesmaster(itemcode,itemname,purchaseprice,salesprice,tax,CATEGORY,SUBCATEGORY,status,hsn) values('SP1','DISPLAY BOARD',300,400,18,'PCB','MAIN',0,'8473')",
                 "insert into spares_stock(itemname,itemcode,quantity,code,status,batchcode,pprice,sprice,stax,CATEGORY,SUBCATEGORY,tax,cgst,sgst) values('DISPLAY BOARD','SP1',5,'SP1',0,'B1',300,400,18,'PCB','MAIN',18,9,9)",
                 "insert into eng_stock(category,subcategory,itemname,batchcode,EngName,trn_qty,used_qty) values('PCB','MAIN','DISPLAY BOARD','B1','RAVI',5,0)")
            Ui.Run(Sub()
                       ' The opening cash in hand of 10000 goes through the cash in hand form; the
                       ' tests then compare cash before and after each job rather than against
                       ' this figure.
                       F.master1.CashInHandToolStripMenuItem.PerformClick()
                       F.cashinhand.txtAmount.Text = "10000"
                       F.cashinhand.btnSave.PerformClick()
                       F.cashinhand.Close()
                   End Sub)
            ' Set only after every step above has run, so an exception during seeding leaves the
            ' flag false.
            seeded = True
        End If
        ' Runs on every call, outside the seeding guard, so each theory case sets the flag for
        ' itself whatever the previous test left.
        Exec("update companymaster set Machine_Wise_Service=" & If(machineWise, 1, 0))
        Ui.ClearMessages()
    End Sub

    ' A customer's machine as a sale or the old-customer entry leaves it.
    Private Shared Sub CustomerMachine(name As String, slno As String, machineID As String)
        ' The name and serial go straight into the SQL text. The fixed phone 9847222222 is what
        ' the machine history test expects the address form to show.
        Exec("insert into customer_records(name,address,place,phone,company,model,meslno,customertype,CustID,Machine_ID,status) values('" & name & "','SHOP ROAD','KOLLAM','9847222222','ESSAE','DS-215','" & slno & "','Sales','-','" & machineID & "',0)")
    End Sub

    ' Registers a complaint of a new customer from the Services menu and returns its number.
    Private Shared Function RegisterComplaint(machineWise As Boolean, name As String, slno As String) As String
        Dim cno As String = Nothing
        Ui.Run(Sub()
                   F.master1.RegistrationToolStripMenuItem1.PerformClick()
                   ' Chooses the same form the menu opens for the current Machine_Wise_Service
                   ' value: the Old twin in the machine-wise case.
                   Dim frm As Form = If(machineWise, CType(F.complaintregisterOld, Form), F.complaintregister)
                   ' Controls are looked up by name through all nested containers because the form
                   ' is held only as Form; indexing with 0 throws if no control has that name.
                   Dim c = Function(n As String) frm.Controls.Find(n, True)(0)
                   CType(c("Rbnew"), RadioButton).Checked = True
                   c("txtcnamem").Text = name
                   c("txtaddress").Text = "SHOP ROAD"
                   c("txtplace").Text = "KOLLAM"
                   c("txtphone").Text = "9847333333"
                   c("txtcompanym").Text = "ESSAE"
                   c("txtmodelm").Text = "DS-215"
                   c("txtslnom").Text = slno
                   c("txtcomplaint").Text = "DISPLAY NOT WORKING"
                   ' The protected OnKeyDown is raised with Enter, as a key press on the complaint
                   ' box would raise it; the complaint number is read after this and before
                   ' registering.
                   Raise(c("txtcomplaint"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   cno = c("txtComplaintRegno").Text.Trim
                   CType(c("Btnregister"), Button).PerformClick()
                   frm.Close()
                   ' Registering is expected to open the PrintWithOutBranch8Lazer form, which is
                   ' closed so later steps start with it shut.
                   F.PrintWithOutBranch8Lazer.Close()
               End Sub)
        ' Comes back trimmed; the empty-customer test calls this only for its message and ignores
        ' the number.
        Return cno
    End Function

    ' Gives the complaints to the engineer on the Assign Work screen.
    Private Shared Sub AssignWork(engineer As String, ParamArray cnos() As String)
        Ui.Run(Sub()
                   F.master1.AssignWorkToolStripMenuItem.PerformClick()
                   With F.engineerassignwork
                       .cboEngineer.Text = engineer
                       For Each cno In cnos
                           ' Each complaint's row is found by number and ticked in colSelect; a
                           ' number missing from the grid gives -1, and the Rows indexer throws
                           ' there.
                           .dgvComplaints.Rows(RowOf(.dgvComplaints, "colcno", cno)).Cells("colSelect").Value = True
                       Next
                       .btnAssign.PerformClick()
                       .btnClose.PerformClick()
                   End With
               End Sub)
    End Sub

    ' Opens service entry on the assigned complaint's machine: the machine-wise form lists it, the other takes it typed.
    Private Shared Function OpenAssignedMachine(machineWise As Boolean, cno As String, slno As String) As Form
        ' The form that opens depends on the Machine_Wise_Service value Prepare set, so
        ' machineWise must agree with it.
        F.master1.ServiceDetailsToolStripMenuItem1.PerformClick()
        Dim frm As Form = If(machineWise, CType(F.servicedetailsOld, Form), F.servicedetails)
        Dim c = Function(n As String) frm.Controls.Find(n, True)(0)
        Dim machines = CType(c("dgviewspare"), DataGridView)
        If machineWise Then
            ' The machine-wise form already lists the assigned machine in dgviewspare, and
            ' clicking btnselect in the complaint's row loads it.
            ClickCell(machines, "btnselect", RowOf(machines, "colcno", cno))
        Else
            Dim complaints = CType(c("dgvcmp"), DataGridView)
            ' The complaint grid is used by position: the first column's cell is clicked in the
            ' row whose second column holds the number.
            ClickCell(complaints, complaints.Columns(0).Name, RowOf(complaints, complaints.Columns(1).Name, cno))
            c("cboCompany").Text = "ESSAE"
            c("cboModel").Text = "DS-215"
            c("txtSlNo").Text = slno
            ' The typed machine is added with btnAmcAdd and lands as the first row of dgviewspare,
            ' which the next two lines select.
            CType(c("btnAmcAdd"), Button).PerformClick()
            machines.CurrentCell = machines.Rows(0).Cells("colsname")
            ' CurrentCell is set first so that the protected OnCellClick, invoked through
            ' reflection for column 2 of row 0, finds that row current, as a real click would
            ' leave it.
            GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(machines, New Object() {New DataGridViewCellEventArgs(2, 0)})
        End If
        Return frm
    End Function

    ' Completes the assigned complaint on the service entry screen: the machine, one spare from
    ' the engineer's stock, service type and a service charge of 200 (servicedetails prints the bill first).
    Private Shared Sub CompleteService(machineWise As Boolean, cno As String, slno As String)
        Ui.Run(Sub()
                   Dim frm = OpenAssignedMachine(machineWise, cno, slno)
                   Dim c = Function(n As String) frm.Controls.Find(n, True)(0)
                   CType(c("rbyes"), RadioButton).Checked = True
                   ' Only the machine-wise form asks for the second yes and a capacity; 30 KG
                   ' matches the seeded model.
                   If machineWise Then CType(c("rbyes1"), RadioButton).Checked = True : c("txtcapacity").Text = "30 KG"
                   Dim spare = CType(c("cmbspare"), ComboBox)
                   ' FindStringExact returns -1 when the spare is missing, and that index clears
                   ' the selection instead of failing here.
                   spare.SelectedIndex = spare.FindStringExact("DISPLAY BOARD")
                   c("txtquantity").Text = "1"
                   CType(c("bntadd"), Button).PerformClick()
                   CType(c("rb1"), RadioButton).Checked = True
                   c("txtservicecharge").Text = "200"
                   ' The bill printed on this path is what leaves the printservice row that the
                   ' completion test checks.
                   If Not machineWise Then CType(c("btnprint"), Button).PerformClick()
                   CType(c("bntcompleted"), Button).PerformClick()
                   frm.Close()
               End Sub)
    End Sub

    ' A running AMC contract for a customer's machine, as the AMC entry leaves it (numbered by the serial's digits).
    Private Shared Sub AmcContract(customer As String, slno As String, fromdate As Date)
        ' The contract ends 365 days after it starts, and amc_no is the serial without its first
        ' character, so J1001 gives 1001. Amount and total are both 1000, without spares.
        Exec("insert into amc_details(company,model,meslno,customer,place,phone,fromdate,todate,amcamount,withspare,amcstatus,address,CustID,amc_no,Total_Amt,status) values('ESSAE','DS-215','" & slno & "','" & customer & "','KOLLAM','9847555555','" & fromdate.ToString("yyyy-MM-dd") & "','" & fromdate.AddDays(365).ToString("yyyy-MM-dd") & "',1000,'No','With Amc','SHOP ROAD','-','" & slno.Substring(1) & "',1000,0)")
    End Sub

    ''' <summary>Raises a control's event as the user's click or key does.</summary>
    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        ' The method is looked up on Control as a non-public instance method taking exactly e's
        ' runtime type, such as OnClick(EventArgs) or OnKeyDown(KeyEventArgs); invoking a virtual
        ' method this way still runs a form's override. A name or argument type with no match
        ' makes GetMethod return Nothing, and the Invoke call then throws.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(c, New Object() {e})
    End Sub


    <Theory, InlineData(False), InlineData(True)>
    Public Sub AmcEntry_creates_renews_and_removes_a_contract_for_two_machines(machineWise As Boolean)
        Prepare(machineWise)
        ' The cash in hand before any entry is the base that every cash assertion below adds to.
        Dim cash0 = CashInHand()
        If machineWise Then
            ' The machine-wise form takes a different path, so that case runs in its own method
            ' and stops here.
            AmcEntryMachineWise(cash0)
            Return
        End If
        Ui.Run(Sub()
                   F.master1.AmcEntryRenewToolStripMenuItem.PerformClick()
                   With F.amccreation
                       .Rbnew.Checked = True
                       .txtcnamem.Text = "ANIL"
                       .txtAddress.Text = "SHOP ROAD"
                       .txtplace.Text = "KOLLAM"
                       .txtphone.Text = "9847111111"
                       ' Both serials are added to the same new-customer contract, with company
                       ' and model typed again before each Add.
                       For Each sl In {"A100", "A101"}
                           .txtcompanym.Text = "ESSAE"
                           .txtmodelm.Text = "DS-215"
                           .txtslnom.Text = sl
                           .BtnAdd.PerformClick()
                       Next
                       ' One amount covers both machines, so cash in hand rises by 3000 in all,
                       ' while each machine gets its own contract and customer record.
                       .txtamount.Text = "3000"
                       .rb1.Checked = True
                       .btnrenew.PerformClick()
                   End With
               End Sub)
        Assert.Contains("Amc Done Successfully", Ui.Messages)
        Assert.Equal(2, CInt(Scalar("select count(*) from amc_details where status=0 and customer='ANIL'")))
        Assert.Equal(2, CInt(Scalar("select count(*) from customer_records where status=0 and name='ANIL'")))
        Assert.Equal(cash0 + 3000, CashInHand())
        ' The highest amc_no among the first contracts is kept so they can be found again by
        ' number for the removal.
        Dim amcNo = CStr(Scalar("select max(amc_no) from amc_details where status=0 and customer='ANIL'"))

        ' Renewal a year later: the AMC customer is picked from the search, then both machines.
        Ui.ClearMessages()
        Ui.Run(Sub()
                   With F.amccreation
                       .rbold.Checked = True
                       ' The click raised on Label2 opens the AMC customer search, and ANIL is
                       ' then selected with the bntselect1 button.
                       Raise(.Label2, "OnClick", EventArgs.Empty)
                       .txtcname.Text = "ANIL"
                       ClickCell(.dgv, "bntselect1", RowOf(.dgv, "coplcustomer", "ANIL"))
                       ' 400 days on is past the 365-day end of the first contracts, so they have
                       ' lapsed when renewed.
                       .dtpdate.Value = Today.AddDays(400)
                       For Each sl In {"A100", "A101"}
                           .txtcompanym.Text = "ESSAE"
                           .txtmodelm.Text = "DS-215"
                           .txtslnom.Text = sl
                           .BtnAdd.PerformClick()
                       Next
                       .txtamount.Text = "3500"
                       .btnrenew.PerformClick()
                   End With
               End Sub)
        Assert.Contains("Amc Done Successfully", Ui.Messages)
        ' If the earliest live fromdate is the renewal day, no live contract of ANIL still starts
        ' today.
        Assert.Equal(Today.AddDays(400), CDate(Scalar("select min(fromdate) from amc_details where status=0 and customer='ANIL'")))
        ' 3000 from the first entry plus 3500 from the renewal gives 6500 over the starting cash.
        Assert.Equal(cash0 + 6500, CashInHand())

        ' Removal: the contract is found with Ctrl+F and removed; its cash goes back out.
        Ui.ClearMessages()
        Ui.Run(Sub()
                   With F.amccreation
                       ' Ctrl+F is raised through OnKeyDown on the form itself to show the search
                       ' list, and the kept number is picked from it.
                       Raise(F.amccreation, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.F))
                       .cmbSearch.SelectedIndex = .cmbSearch.FindStringExact(amcNo)
                       .btnRemove.PerformClick()
                   End With
               End Sub)
        Assert.Contains("Amc removed Successfully", Ui.Messages)
        Assert.Equal(0, CInt(Scalar("select count(*) from amc_details where status=0 and customer='ANIL'")))
        ' After removal no live contract of ANIL is left, and the first entry's 3000 goes back
        ' out: 6500 minus 3000 gives 3500.
        Assert.Equal(cash0 + 3500, CashInHand())
    End Sub

    ' The machine-wise form takes one machine of a known customer at a time, picked from the
    ' customer search.
    Private Sub AmcEntryMachineWise(cash0 As Double)
        CustomerMachine("BINU", "B200", "M9001")
        CustomerMachine("BINU", "B201", "M9002")
        ' Each submission reopens the form from the menu and picks one of BINU's machines by
        ' serial from the all-customer search that Label18 opens.
        Dim submit = Sub(sl As String, amount As String, day As Date)
                         Ui.Run(Sub()
                                    F.master1.AmcEntryRenewToolStripMenuItem.PerformClick()
                                    With F.amccreationOld
                                        .rbold.Checked = True
                                        Raise(.Label18, "OnClick", EventArgs.Empty)
                                        ' The text is cleared first because setting a TextBox to
                                        ' the text it already holds raises no TextChanged, so a
                                        ' second call with the same name still raises it.
                                        .txtcnameall.Text = ""
                                        .txtcnameall.Text = "BINU"
                                        ClickCell(.dgv, "bntselect1", RowOf(.dgv, "colslno", sl))
                                        .dtpdate.Value = day
                                        .txtamount.Text = amount
                                        .rb1.Checked = True
                                        .btnrenew.PerformClick()
                                    End With
                                End Sub)
                     End Sub
        submit("B200", "1500", Today)
        submit("B201", "1500", Today)
        ' Each submission gives one success message, so two are counted rather than merely looked
        ' for.
        Assert.Equal(2, Ui.Messages.Where(Function(m) m = "Amc Done Successfully").Count)
        Assert.Equal(2, CInt(Scalar("select count(*) from amc_details where status=0 and customer='BINU'")))
        ' Two contracts of 1500 each add 3000.
        Assert.Equal(cash0 + 3000, CashInHand())

        ' Removal of the second machine's contract.
        Ui.ClearMessages()
        Ui.Run(Sub()
                   With F.amccreationOld
                       ' The removal search opens from Label2 instead, again with the
                       ' clear-then-set name, and B201's row is selected.
                       Raise(.Label2, "OnClick", EventArgs.Empty)
                       .txtcname.Text = ""
                       .txtcname.Text = "BINU"
                       ClickCell(.dgv, "bntselect1", RowOf(.dgv, "colslno", "B201"))
                       .btnRemove.PerformClick()
                   End With
               End Sub)
        Assert.Contains("Amc removed Successfully", Ui.Messages)
        Assert.Equal(0, CInt(Scalar("select count(*) from amc_details where status=0 and meslno='B201'")))
        ' Removing B201's contract takes its 1500 back out: 3000 minus 1500 gives 1500.
        Assert.Equal(cash0 + 1500, CashInHand())

        ' This form refuses a second contract while one runs; the lapsed machine is renewed a
        ' year later.
        Ui.ClearMessages()
        submit("B201", "1800", Today.AddDays(400))
        Assert.Contains("Amc Done Successfully", Ui.Messages)
        Assert.Equal(Today.AddDays(400), CDate(Scalar("select fromdate from amc_details where status=0 and meslno='B201'")))
        ' The 1500 left plus the new 1800 gives 3300.
        Assert.Equal(cash0 + 3300, CashInHand())
    End Sub
    ' An amount written with a thousands separator, as a user types it: the contract, its income
    ' entry and the cash in hand all take the whole amount.
    <Theory, InlineData(False), InlineData(True)>
    Public Sub AmcEntry_takes_an_amount_written_with_a_thousands_separator(machineWise As Boolean)
        Prepare(machineWise)
        Dim cash0 = CashInHand()
        ' Each case uses its own customer, so rows from the other case do not add to the sums
        ' checked below.
        Dim customer = If(machineWise, "NAVEEN", "LATHA")
        ' The machine-wise form picks a machine of a customer already on record, so that case
        ' first puts one there.
        If machineWise Then CustomerMachine(customer, "N500", "M9500")
        Ui.Run(Sub()
                   F.master1.AmcEntryRenewToolStripMenuItem.PerformClick()
                   If machineWise Then
                       With F.amccreationOld
                           .rbold.Checked = True
                           Raise(.Label18, "OnClick", EventArgs.Empty)
                           .txtcnameall.Text = ""
                           .txtcnameall.Text = customer
                           ClickCell(.dgv, "bntselect1", RowOf(.dgv, "colslno", "N500"))
                           ' The assertions below expect the comma to be read as a thousands
                           ' separator, giving 1500 rather than 1.
                           .txtamount.Text = "1,500"
                           .rb1.Checked = True
                           .btnrenew.PerformClick()
                       End With
                   Else
                       With F.amccreation
                           .Rbnew.Checked = True
                           .txtcnamem.Text = customer
                           .txtAddress.Text = "SHOP ROAD"
                           .txtplace.Text = "KOLLAM"
                           .txtphone.Text = "9847444444"
                           .txtcompanym.Text = "ESSAE"
                           .txtmodelm.Text = "DS-215"
                           .txtslnom.Text = "L500"
                           .BtnAdd.PerformClick()
                           .txtamount.Text = "1,500"
                           .rb1.Checked = True
                           .btnrenew.PerformClick()
                       End With
                   End If
               End Sub)
        Assert.Contains("Amc Done Successfully", Ui.Messages)
        Assert.Equal(1500.0, CDbl(Scalar("select sum(amcamount) from amc_details where status=0 and customer=@p0", customer)))
        ' The income entry is found by its purpose, which is the customer's name followed by -Amc
        ' by cash.
        Assert.Equal(1500.0, CDbl(Scalar("select sum(amount) from other_expenses where purpose=@p0", customer & "-Amc by cash")))
        Assert.Equal(cash0 + 1500, CashInHand())
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub ComplaintRegister_registers_a_complaint_and_prints_it(machineWise As Boolean)
        Prepare(machineWise)
        ' Each case uses its own customer name, so rows the other case leaves behind do not match.
        Dim cno = RegisterComplaint(machineWise, If(machineWise, "CHANDRAN", "CHITRA"), "C300")
        Assert.Contains("Complaint Registered", Ui.Messages)
        ' A newly registered complaint is expected to carry state No in complaint_records.
        Assert.Equal("No", CStr(Scalar("select state from complaint_records where status=0 and cno='" & cno & "'")))
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub AssignWork_gives_a_registered_complaint_to_an_engineer(machineWise As Boolean)
        Prepare(machineWise)
        Dim cno = RegisterComplaint(machineWise, If(machineWise, "DEVAN", "DEEPA"), "D400")
        Ui.ClearMessages()
        Ui.Run(Sub()
                   F.master1.AssignWorkToolStripMenuItem.PerformClick()
                   With F.engineerassignwork
                       .cboEngineer.Text = "RAVI"
                       .dgvComplaints.Rows(RowOf(.dgvComplaints, "colcno", cno)).Cells("colSelect").Value = True
                       .btnAssign.PerformClick()
                       ' The assigned grid is expected to show the engineer against the complaint
                       ' right after Assign, before the form closes.
                       Assert.Equal("RAVI", CStr(.dgvAssigned.Rows(RowOf(.dgvAssigned, "colcno2", cno)).Cells("colengineer").Value))
                       .btnClose.PerformClick()
                   End With
               End Sub)
        Assert.Contains("Work assigned successfully", Ui.Messages)
        ' Assigning is expected to open a service_details row for the engineer with completed set
        ' to no, and to flag the complaint as assigned.
        Assert.Equal("RAVI", CStr(Scalar("select engname from service_details where status=0 and completed='no' and cno='" & cno & "'")))
        Assert.True(CBool(Scalar("select assigned from complaint_records where status=0 and cno='" & cno & "'")))
    End Sub
    <Theory, InlineData(False), InlineData(True)>
    Public Sub ServiceEntry_completes_an_assigned_complaint_with_a_spare_and_charges(machineWise As Boolean)
        Prepare(machineWise)
        ' Name and serial both differ per case, so the customer-record count below sees only this
        ' case's machine.
        Dim name = If(machineWise, "FAIZAL", "FATHIMA"), sl = If(machineWise, "F601", "F600")
        Dim cno = RegisterComplaint(machineWise, name, sl)
        AssignWork("RAVI", cno)
        Dim cash0 = CashInHand()
        ' RAVI holds only the seeded B1 row, so used_qty is read as a single value; the extra
        ' stock added in the online test belongs to SAJAN and is deleted there.
        Dim used0 = CInt(Scalar("select used_qty from eng_stock where engname='RAVI'"))
        Ui.ClearMessages()
        CompleteService(machineWise, cno, sl)
        Assert.Contains(Ui.Messages, Function(m) m.StartsWith("The work has been completed"))
        Assert.Equal("yes", CStr(Scalar("select completed from service_details where status=0 and cno='" & cno & "'")).Trim)
        Assert.Equal(used0 + 1, CInt(Scalar("select used_qty from eng_stock where engname='RAVI'")))
        ' One spare at 400 with 18 percent tax comes to 472, and the 200 service charge brings the
        ' bill to 672, all taken as cash.
        Assert.Equal(cash0 + 672, CashInHand())
        ' Completion is expected to record the machine against the customer exactly once.
        Assert.Equal(1, CInt(Scalar("select count(*) from customer_records where status=0 and name=@p0 and company='ESSAE' and model='DS-215' and meslno=@p1", name, sl)))
        ' The printed bill leaves a printservice row with quantity 1; the machine-wise path, which
        ' took a capacity, leaves a stamping_details row instead.
        If Not machineWise Then Assert.Equal(1.0, CDbl(Scalar("select qty from printservice where spare='DISPLAY BOARD'"))) Else Assert.Equal(1, CInt(Scalar("select count(*) from stamping_details where company='ESSAE' and model='DS-215' and meslno=@p0", sl)))
    End Sub

    ' With the online copy pointed at a database on this machine, completing a job with two spares
    ' (one spare from two batches of the test's own engineer) copies both spare rows of the
    ' complaint online.
    <Fact>
    Public Sub ServiceEntryOld_copies_every_spare_row_of_the_job_online()
        Prepare(True)
        ' The online copy gets its own database, named with the Stamp suffix, created on the local
        ' server through master and dropped again in the Finally block.
        Dim online = "Data Source=.;Initial Catalog=ONLINESVC" & Stamp & ";Integrated Security=True"
        ExecOn("Data Source=.;Initial Catalog=master;Integrated Security=True", "create database ONLINESVC" & Stamp)
        ' The online tables take the columns of the local ones, in their order.
        Dim types As New Dictionary(Of Type, String) From {{GetType(Long), "bigint"}, {GetType(Integer), "int"}, {GetType(String), "varchar(max)"}, {GetType(Date), "datetime"}, {GetType(Decimal), "money"}, {GetType(Double), "float"}, {GetType(Boolean), "bit"}}
        For Each t In {"complaint_records", "customer_records", "Eng_Stock", "machine_history", "Service_details", "SERVICE_ENGINEER_DETAILS", "ServiceMaster", "SEVICESPARE_DETAILS"}
            Dim cols As New DataTable
            ' The where 1=0 query returns no rows, only the columns, read through the local
            ' connection string kept in connectiond.txt beside the program.
            Using da As New SqlDataAdapter("select * from " & t & " where 1=0", IO.File.ReadAllText(Application.StartupPath & "/connectiond.txt")) : da.Fill(cols) : End Using
            ExecOn(online, "create table " & t & "(" & String.Join(",", cols.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName & " " & types(c.DataType))) & ")")
        Next
        ' A second engineer, SAJAN, holds five each of batches B1 and B2, and a B2 batch is added
        ' to stock, so one spare can be taken from two batches.
        Exec("insert into SERVICE_ENGINEER_DETAILS(empCode,dateofjoining,EmpName,Address,Phone,Mob,designation) values('E3','2024-04-01','SAJAN','TOWN','0471','9847','ENGINEER')",
             "insert into spares_stock(itemname,itemcode,quantity,code,status,batchcode,pprice,sprice,stax,CATEGORY,SUBCATEGORY,tax,cgst,sgst) values('DISPLAY BOARD','SP1',5,'SP1',0,'B2',300,400,18,'PCB','MAIN',18,9,9)",
             "insert into eng_stock(category,subcategory,itemname,batchcode,EngName,trn_qty,used_qty) values('PCB','MAIN','DISPLAY BOARD','B1','SAJAN',5,0)",
             "insert into eng_stock(category,subcategory,itemname,batchcode,EngName,trn_qty,used_qty) values('PCB','MAIN','DISPLAY BOARD','B2','SAJAN',5,0)")
        Dim cno = RegisterComplaint(True, "OMANA", "O1600")
        AssignWork("SAJAN", cno)
        ' The current online connection is kept and put back in the Finally block, so later tests
        ' do not copy to the dropped database.
        Dim onlinecon0 = Scalar("select onlinecon from companymaster where status=0")
        Scalar("update companymaster set onlinecon=@p0 where status=0", online)
        ' Declared outside the Try so that the Finally block and the assertions after it can read
        ' what the lambda set.
        Dim frm As servicedetailsOld = Nothing, copied As Integer, open As Boolean
        Try
            Ui.ClearMessages()
            Ui.Run(Sub()
                       frm = CType(OpenAssignedMachine(True, cno, "O1600"), servicedetailsOld)
                       frm.rbyes.Checked = True
                       frm.rbyes1.Checked = True : frm.txtcapacity.Text = "30 KG"
                       frm.cmbspare.SelectedIndex = frm.cmbspare.FindStringExact("DISPLAY BOARD")
                       ' Adding the same spare once from each batch gives the job two spare rows,
                       ' the count the online copy is checked against.
                       For Each b In {"B1", "B2"}
                           frm.cbobcode.SelectedIndex = frm.cbobcode.FindStringExact(b)
                           frm.txtquantity.Text = "1"
                           frm.bntadd.PerformClick()
                       Next
                       frm.rb1.Checked = True
                       frm.txtservicecharge.Text = "200"
                       frm.bntcompleted.PerformClick()
                       ' The online worker waits for this thread, so this is what the completion's own copy left.
                       copied = CInt(ScalarOn(online, "select count(*) from SEVICESPARE_DETAILS where receiptno=@p0", cno))
                       open = frm.Visible
                   End Sub)
            ' The test thread waits for the form's background worker to finish before closing the
            ' form and dropping the database the worker writes to.
            While frm.ProgressBackgroundForOnline1.BackgroundWorker1.IsBusy : Threading.Thread.Sleep(100) : End While
            Ui.Run(Sub() frm.Close())
        Finally
            Scalar("update companymaster set onlinecon=@p0 where status=0", onlinecon0)
            ' Removes SAJAN and the B2 stock so the seeded data other tests read is as it was.
            Exec("delete from eng_stock where engname='SAJAN'", "delete from spares_stock where batchcode='B2'", "delete from SERVICE_ENGINEER_DETAILS where EmpName='SAJAN'")
            ' Pooled connections would keep the online database in use, and SQL Server refuses to
            ' drop a database that still has open connections.
            SqlConnection.ClearAllPools()
            ExecOn("Data Source=.;Initial Catalog=master;Integrated Security=True", "drop database ONLINESVC" & Stamp)
        End Try
        ' The assertions come after the cleanup so it runs even when they fail; Invalid object
        ' name is the SQL Server error for a missing table and must appear in no message.
        Assert.DoesNotContain(Ui.Messages, Function(m) m.StartsWith("Invalid object name"))
        Assert.True(open)
        Assert.Equal(2, copied)
    End Sub

    ' The service charge is typed before the spare; the spare is then taken off again.
    <Theory, InlineData(False), InlineData(True)>
    Public Sub ServiceEntry_keeps_the_service_charge_in_the_total_when_the_only_spare_is_removed(machineWise As Boolean)
        Prepare(machineWise)
        Dim sl = If(machineWise, "K1101", "K1100")
        Dim cno = RegisterComplaint(machineWise, If(machineWise, "KANNAN", "KAVYA"), sl)
        AssignWork("RAVI", cno)
        Ui.Run(Sub()
                   Dim frm = OpenAssignedMachine(machineWise, cno, sl)
                   Dim c = Function(n As String) frm.Controls.Find(n, True)(0)
                   ' The charge is typed first. With one spare the total is 400 plus 72 tax plus
                   ' 200, which is 672, and removing the spare must leave the 200.
                   c("txtservicecharge").Text = "200"
                   CType(c("rbyes"), RadioButton).Checked = True
                   Dim spare = CType(c("cmbspare"), ComboBox)
                   spare.SelectedIndex = spare.FindStringExact("DISPLAY BOARD")
                   c("txtquantity").Text = "1"
                   CType(c("bntadd"), Button).PerformClick()
                   Assert.Equal(672.0, Val(c("txttotalamount").Text))
                   ' Row 0 is the only spare row, and it is removed through its bntremove button.
                   ClickCell(CType(c("dgviewspares"), DataGridView), "bntremove", 0)
                   Assert.Equal(200.0, Val(c("txttotalamount").Text))
                   frm.Close()
               End Sub)
    End Sub

    ' A machine added under a complaint number that has no open service.
    <Fact>
    Public Sub ServiceEntry_adds_no_machine_for_a_complaint_without_a_service()
        Prepare(False)
        Ui.Run(Sub()
                   F.master1.ServiceDetailsToolStripMenuItem1.PerformClick()
                   With F.servicedetails
                       ' The row count before is kept so the check does not depend on how many
                       ' rows the form opens with.
                       Dim rows = .dgviewspare.Rows.Count
                       .txtCmpNo.Text = "999999"
                       .cboCompany.Text = "ESSAE"
                       .cboModel.Text = "DS-215"
                       .txtSlNo.Text = "Q1400"
                       .btnAmcAdd.PerformClick()
                       Assert.Equal(rows, .dgviewspare.Rows.Count)
                       .Close()
                   End With
               End Sub)
    End Sub

    ' A completed complaint, unassigned and assigned again before its service, is found with Ctrl+F
    ' and loaded for modification with its machine once; once its service row is open again beside
    ' the service master row, it is refused.
    <Fact>
    Public Sub ServiceModify_loads_a_reassigned_completed_complaint_once_and_refuses_an_open_one()
        Prepare(False)
        Dim cno = RegisterComplaint(False, "PAUL", "P1500")
        AssignWork("RAVI", cno)
        Ui.Run(Sub()
                   F.master1.AssignWorkToolStripMenuItem.PerformClick()
                   With F.engineerassignwork
                       ' The complaint is taken back from the engineer through colSelect2 and
                       ' btnUnassign, then assigned again below, so it has two assignments before
                       ' it is completed.
                       .dgvAssigned.Rows(RowOf(.dgvAssigned, "colcno2", cno)).Cells("colSelect2").Value = True
                       .btnUnassign.PerformClick()
                       .btnClose.PerformClick()
                   End With
               End Sub)
        AssignWork("RAVI", cno)
        CompleteService(False, cno, "P1500")
        Ui.ClearMessages()
        ' Opens service entry, finds the complaint with Ctrl+F and returns how many dgviewspare
        ' rows carry P1500, so a machine loaded twice would count 2.
        Dim load = Function() As Integer
                       Dim n As Integer
                       Ui.Run(Sub()
                                  F.master1.ServiceDetailsToolStripMenuItem1.PerformClick()
                                  With F.servicedetails
                                      Raise(F.servicedetails, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.F))
                                      .cmbSearch.SelectedIndex = .cmbSearch.FindStringExact(cno)
                                      n = Shown(.dgviewspare, "colslno").Count(Function(s) s = "P1500")
                                      .Close()
                                  End With
                              End Sub)
                       Return n
                   End Function
        Assert.Equal(1, load())
        Assert.DoesNotContain("The complaint does not completed", Ui.Messages)
        ' The change is made straight in the database, so the second load sees the complaint open
        ' without any form step.
        Exec("update service_details set completed='no' where status=0 and cno='" & cno & "'")
        Ui.ClearMessages()
        Assert.Equal(0, load())
        Assert.Contains("The complaint does not completed", Ui.Messages)
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub ServiceWorkReport_lists_the_completed_service_of_the_engineer(machineWise As Boolean)
        Prepare(machineWise)
        Dim name = If(machineWise, "GIRISH", "GEETHA")
        ' Both cases use serial G700 and tell their rows apart by the customer name in the col
        ' column.
        Dim cno = RegisterComplaint(machineWise, name, "G700")
        AssignWork("RAVI", cno)
        CompleteService(machineWise, cno, "G700")
        Ui.Run(Sub()
                   F.master1.ServiceToolStripMenuItem.PerformClick()
                   Dim frm As Form = If(machineWise, CType(F.serviceworkreportOld, Form), F.serviceworkreport)
                   Dim c = Function(n As String) frm.Controls.Find(n, True)(0)
                   Dim engineer = CType(c("cboengineer"), ComboBox)
                   engineer.SelectedIndex = engineer.FindStringExact("RAVI")
                   Dim grid = CType(c("dgviewdetails"), DataGridView)
                   Dim row = RowOf(grid, "col", name)
                   ' The engineer's total for the job is the same 672 that the service bill came
                   ' to.
                   Assert.Equal(672.0, Val(CStr(grid.Rows(row).Cells("coltot").Value)))
                   If machineWise Then Assert.Equal("G700", CStr(grid.Rows(row).Cells("coplMeSlno").Value))
                   ' Closing in Finally keeps the preview and the report from staying open into
                   ' later tests when an assertion fails.
                   Try
                       CType(c("btnPrint"), Button).PerformClick()
                       Assert.True(F.PrintPriview.Visible)
                   Finally
                       F.PrintPriview.Close()
                       frm.Close()
                   End Try
               End Sub)
    End Sub
    <Theory, InlineData(False), InlineData(True)>
    Public Sub PendingComplaints_lists_and_prints_the_engineer_s_open_complaints(machineWise As Boolean)
        Prepare(machineWise)
        Dim names = If(machineWise, {"HARI", "HARSHA"}, {"HEMA", "HIMA"})
        Dim cnos = {RegisterComplaint(machineWise, names(0), "H800"), RegisterComplaint(machineWise, names(1), "H801")}
        ' Both complaints are given to RAVI in a single Assign Work call.
        AssignWork("RAVI", cnos)
        Ui.Run(Sub()
                   F.master1.ComplaintRegisterToolStripMenuItem.PerformClick()
                   With F.ComplaintReg_print
                       .cboengineer.SelectedIndex = .cboengineer.FindStringExact("RAVI")
                       For i = 0 To 1
                           ' On this grid the colslno column holds the complaint number and col
                           ' holds the customer name.
                           Assert.Equal(names(i), CStr(.dgviewdetails.Rows(RowOf(.dgviewdetails, "colslno", cnos(i))).Cells("col").Value))
                       Next
                       ' The company column is expected to be visible only in the machine-wise
                       ' case.
                       Assert.Equal(.dgviewdetails.Columns("colcompany").Visible, machineWise)
                       .btnprint.PerformClick()
                       .Close()
                   End With
               End Sub)
        ' Printing is expected to write one serviceprint row per listed complaint, found here by
        ' the two customer names.
        Assert.Equal(2, CInt(Scalar("select count(*) from serviceprint where name in (@p0,@p1)", names(0), names(1))))
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub AmcVisit_is_entered_for_two_machines_under_contract(machineWise As Boolean)
        Prepare(machineWise)
        ' The serials differ per case and the contracts started 30 days ago, so both contracts
        ' still run and their rows never meet the other case's.
        Dim customer = If(machineWise, "JOSEPH", "JOSE"), sl = If(machineWise, {"J1001", "J1002"}, {"J1000", "J1003"})
        For Each s In sl
            AmcContract(customer, s, Today.AddDays(-30))
        Next
        ' Each form first refuses the visit without a purpose.
        Ui.Run(Sub()
                   F.master1.VisitingEntryToolStripMenuItem.PerformClick()
                   If machineWise Then
                       With F.AmcVisitingEntryOld
                           For Each s In sl
                               ' The machine-wise form selects one machine at a time through its
                               ' button and submits it twice: first with an empty purpose, to be
                               ' refused, then with a purpose.
                               ClickCell(.dgviewmachine, "colbtnSelect", RowOf(.dgviewmachine, "colslno", s))
                               .txtPurpose.Text = ""
                               .btnSubmit.PerformClick()
                               .txtPurpose.Text = "ROUTINE CHECK"
                               .btnSubmit.PerformClick()
                           Next
                           .Close()
                       End With
                   Else
                       With F.AmcVisitingEntry
                           ' The click on btnloadAll is raised first, and the Except leaves
                           ' nothing only if both contract serials are listed.
                           Raise(.btnloadAll, "OnClick", EventArgs.Empty)
                           Assert.Empty(sl.Except(Shown(.dgviewmachine, "colslno")))
                           ' The customer list joins name and place with a hyphen, so JOSE appears
                           ' as JOSE-KOLLAM.
                           .txtsearchCust.SelectedIndex = .txtsearchCust.FindStringExact(customer & "-KOLLAM")
                           For Each s In sl
                               .dgviewmachine.Rows(RowOf(.dgviewmachine, "colslno", s)).Cells("colbtnSelect").Value = True
                           Next
                           .cboengineer.SelectedIndex = .cboengineer.FindStringExact("RAVI")
                           ' This first submit, with no purpose typed, is the refusal that the
                           ' messages are checked for.
                           .btnSubmit.PerformClick()
                           .txtPurpose.Text = "ROUTINE CHECK"
                           .btnSubmit.PerformClick()
                           .Close()
                       End With
                   End If
               End Sub)
        Assert.Contains("Please enter the purpose", Ui.Messages)
        Assert.Contains("Details Entered Successfully", Ui.Messages)
        Assert.Equal(2, CInt(Scalar("select count(*) from amcvisitingentry where status=0 and purpose='ROUTINE CHECK' and meslno in (@p0,@p1)", sl(0), sl(1))))
        ' Entering a visit is expected to set visitingstatus to 1 on both contracts.
        Assert.Equal(2, CInt(Scalar("select count(*) from amc_details where status=0 and visitingstatus=1 and meslno in (@p0,@p1)", sl(0), sl(1))))
    End Sub

    <Fact>
    Public Sub AmcVisit_keeps_a_hyphenated_customer_name()
        Prepare(False)
        AmcContract("ANNE-MARIE", "J1004", Today.AddDays(-30))
        Ui.Run(Sub()
                   F.master1.VisitingEntryToolStripMenuItem.PerformClick()
                   With F.AmcVisitingEntry
                       ' The entry reads ANNE-MARIE-KOLLAM, and the stored custname must be
                       ' ANNE-MARIE, not just the text before the first hyphen.
                       .txtsearchCust.SelectedIndex = .txtsearchCust.FindStringExact("ANNE-MARIE-KOLLAM")
                       .dgviewmachine.Rows(RowOf(.dgviewmachine, "colslno", "J1004")).Cells("colbtnSelect").Value = True
                       .cboengineer.SelectedIndex = .cboengineer.FindStringExact("RAVI")
                       .txtPurpose.Text = "ROUTINE CHECK"
                       .btnSubmit.PerformClick()
                       .Close()
                   End With
               End Sub)
        Assert.Equal("ANNE-MARIE", CStr(Scalar("select custname from amcvisitingentry where status=0 and meslno='J1004'")))
    End Sub

    <Fact>
    Public Sub AmcVisit_on_the_contract_s_last_day_is_entered()
        Prepare(True)
        ' The contract started 365 days ago, so its todate, fromdate plus 365, is today, its last
        ' day.
        AmcContract("LEELA", "J1005", Today.AddDays(-365))
        Ui.Run(Sub()
                   F.master1.VisitingEntryToolStripMenuItem.PerformClick()
                   With F.AmcVisitingEntryOld
                       ClickCell(.dgviewmachine, "colbtnSelect", RowOf(.dgviewmachine, "colslno", "J1005"))
                       .txtPurpose.Text = "ROUTINE CHECK"
                       .btnSubmit.PerformClick()
                       .Close()
                   End With
               End Sub)
        Assert.Equal(1, CInt(Scalar("select count(*) from amcvisitingentry where status=0 and meslno='J1005'")))
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub EmptyCustomer_is_refused_with_the_form_s_message(machineWise As Boolean)
        Prepare(machineWise)
        ' All complaint rows are counted, so a refused registration must leave the total
        ' unchanged.
        Dim before = CInt(Scalar("select count(*) from complaint_records"))
        ' The empty name goes into the new-customer field, and the returned number is not needed.
        RegisterComplaint(machineWise, "", "L1200")
        Assert.Contains("Please enter customer name", Ui.Messages)
        Assert.Equal(before, CInt(Scalar("select count(*) from complaint_records")))
    End Sub
    <Fact>
    Public Sub CustomerAddress_from_the_machine_history_updates_the_shipping_address()
        Prepare(False)
        CustomerMachine("MOHAN", "M1300", "M9100")
        Ui.Run(Sub()
                   F.master1.MachineHistoryToolStripMenuItem.PerformClick()
                   With F.customerhistory
                       .txtName.Text = "MOHAN"
                       .txtcompany.Text = "ESSAE"
                       .txtmodel.Text = "DS-215"
                       .cbomeslno.Text = "M1300"
                       ' The btnmodify click on the machine history form is expected to open
                       ' CustomerAddress for the machine found by name, company, model and serial.
                       .btnmodify.PerformClick()
                       .Close()
                   End With
                   With F.CustomerAddress
                       ' The phone shown comes from the customer_records row that CustomerMachine
                       ' inserted.
                       Assert.Equal("9847222222", .txtphone.Text)
                       .txtShipaddress.Text = "GODOWN ROAD"
                       .btnUpdate.PerformClick()
                       .btnClose.PerformClick()
                   End With
               End Sub)
        Assert.Contains("Address updated successfully", Ui.Messages)
        Assert.Equal("GODOWN ROAD", CStr(Scalar("select Shipaddress from customer_records where status=0 and name='MOHAN'")))
    End Sub
End Class
