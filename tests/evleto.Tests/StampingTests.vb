''' <summary>
''' Stamping and customers, tried as a new user would: signed into the company of this run,
''' each job is driven through its form. Before them, what a new user enters first: the company
''' details, a financial year, the cash in hand, one machine model and its LMO.
''' </summary>
<Collection("program")>
Public Class StampingTests
    ''' <summary>
    ''' Shared, so it outlives the fresh class instance xUnit builds for each fact. The seeding
    ''' below therefore runs once per test run, and the flag is set only after every seeding
    ''' statement has been issued.
    ''' </summary>
    Private Shared seeded As Boolean

    Public Sub New()
        Ui.Answer = DialogResult.Yes
        ' The sign-in sits outside the seeding guard, so every fact, not only the first, starts
        ' signed into company ST.
        Ui.Run(Sub() Session.SignInTo("ST"))
        ' The first fact to run seeds the master data and later facts reuse it. Each fact adds its
        ' own machines under serials no other fact uses, so their rows do not collide.
        If Not seeded Then
            FinancialYear()
            ' The statements are given in order. The company details come first, then the delete,
            ' so the insert after it leaves one cashstatus row, starting at 10000, for each
            ' companymaster row with status 0. The model row's stampingcharge of 250 is the fee
            ' the request tests expect in txtFees. The LMO row ties panchayath PANCH1 to LMO1 and
            ' circle CIRCLE1, which the forms are expected to fill when PANCH1 is chosen.
            Exec("update company_master set regaddress='MAIN ROAD',regphone='0471',regmobile='9847000000',regemail='st@example.com',dealershipno='D1',repairno='R1',issuedate='2024-04-01',t1='',t2='',t3='',t4='',t5='',wmmlno='W1',idno='ID1'",
                 "delete from cashstatus",
                 "insert into cashstatus(company,cashinhand,cashstatus,status) select company,10000,1,0 from companymaster where status=0",
                 "insert into mechine_details(mecode,company,model,capacity,capacitymeasure,sensitivity,sensmeasure,minvalue,minunit,maxvalue,maxunit,class,stampingcharge,status) values('ME1','ESSAE','DS-215','30','KG','5','G','100','G','30','KG','III',250,0)",
                 "insert into lmo_details(LmoCode,Lmo,LmoRegion,panchayath,defaultlmo,status) values(1,'LMO1','CIRCLE1','PANCH1',1,0)")
            seeded = True
        End If
        ' Cleared after the setup steps, so each fact's Assert.Contains checks on Ui.Messages see
        ' only what that fact's own clicks produced.
        Ui.ClearMessages()
    End Sub

    ''' <summary>A machine as the purchase entry leaves it: in stock and listed unstamped.</summary>
    Private Shared Sub StockMachine(slno As String, machineID As String)
        ' Two rows per machine. The first is a machine_stock row with soldstatus 0 and stock type
        ' op, which the tests then expect in the request's serial list and the unstamped grid. The
        ' second is a stamping_details row with no stampdate, certno or stampstatus. The serial
        ' and machine ID are pasted into the SQL text, so they must not contain a single quote.
        Exec("insert into machine_stock(company,model,meslno,status,soldstatus,stocktype,machine_id) values('ESSAE','DS-215','" & slno & "',0,0,'op','" & machineID & "')",
             "insert into stamping_details(code,company,model,meslno,capacity,machine_id) values('ME1','ESSAE','DS-215','" & slno & "','30 KG','" & machineID & "')")
    End Sub

    ''' <summary>A sold machine whose stamping runs out on todate.</summary>
    Private Shared Sub CustomerMachine(slno As String, name As String, todate As Date, quarter As String)
        ' Builds a stamped, sold machine whose stamping began 365 days before todate; for example,
        ' todate Today+5 gives stampdate Today-360. The certificate, customer ID and machine ID
        ' are the serial with the prefixes C-, CU- and M-, and the due-list tests check the CU-
        ' form in lblCustID. Every such machine is placed in PANCH1, LMO1 and CIRCLE1.
        Exec("insert into stamping_details(code,company,model,meslno,capacity,stampdate,todate,panchayath,lmo,lmoregion,certno,stampstatus,soldstatus,name,place,phone,stampquarter,custtype,custid,machine_id) values('ME1','ESSAE','DS-215','" & slno & "','30 KG','" & todate.AddDays(-365).ToString("yyyy-MM-dd") & "','" & todate.ToString("yyyy-MM-dd") & "','PANCH1','LMO1','CIRCLE1','C-" & slno & "',1,1,'" & name & "','KOCHI','999','" & quarter & "','old','CU-" & slno & "','M-" & slno & "')")
    End Sub

    <Fact>
    Public Sub OldCustomerEntry_enters_finds_modifies_and_removes_a_customer_with_two_machines()
        Ui.Run(Sub()
                   Dim fm = F.OldCustomerEntry
                   fm.Show()
                   fm.CustType = "Old customer"
                   ' Submitted before any field is filled, so the empty-name check is reached
                   ' first.
                   fm.BtnSubmit.PerformClick()
                   Assert.Contains("Enter the customer name", Ui.Messages)
                   fm.txtcnamem.Text = "RAMAN"
                   fm.txtaddress.Text = "KOCHI ROAD"
                   fm.txtplace.Text = "KOCHI"
                   fm.txtphone.Text = "9876543210"
                   fm.txtCustID.Text = "C100"
                   fm.cbocompany.Text = "ESSAE"
                   fm.cbomodel.Text = "DS-215"
                   fm.txtslnom.Text = "OC1"
                   fm.dtpStampDate.Value = Today.AddMonths(-2)
                   fm.cbopanchayath.Text = "PANCH1"
                   fm.txtlmo.Text = "LMO1"
                   fm.txtlmoregion.Text = "CIRCLE1"
                   fm.txtcerno.Text = "CERT1"
                   fm.BtnSubmit.PerformClick()
                   Assert.Contains("Inserted the customer details", Ui.Messages)
                   ' the second machine of the same customer, through Select and Add new machine
                   ClickCell(fm.dgv, "btnselect", RowOf(fm.dgv, "colSlno", "OC1"))
                   fm.btnAddnew.PerformClick()
                   fm.cbocompany.Text = "ESSAE"
                   fm.cbomodel.Text = "DS-215"
                   fm.txtslnom.Text = "OC2"
                   fm.txtcerno.Text = "CERT2"
                   fm.BtnSubmit.PerformClick()
                   Assert.Equal(2, CInt(Scalar("select count(*) from stamping_details where name='RAMAN' and status=0 and soldstatus=1")))
                   fm.txtSearchCustName.Text = "RAM"
                   ' Rows are counted by Visible, so the search is checked as hiding rows that do
                   ' not match. The prefix RAM matches both machines.
                   Assert.Equal(2, fm.dgv.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Visible AndAlso Not r.IsNewRow))
                   ' The name search is emptied before the serial search, so the two filters are
                   ' not applied together.
                   fm.txtSearchCustName.Text = ""
                   fm.txtSearchSlno.Text = "OC2"
                   Assert.Equal(1, fm.dgv.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Visible AndAlso Not r.IsNewRow))
                   fm.txtSearchSlno.Text = ""
                   ClickCell(fm.dgv, "btnselect", RowOf(fm.dgv, "colSlno", "OC2"))
                   fm.txtphone.Text = "1111111111"
                   fm.btnModify.PerformClick()
                   Assert.Contains("Successfully Modified the customer details", Ui.Messages)
                   Assert.Equal("1111111111", Scalar("select phone from stamping_details where meslno='OC2' and status=0"))
                   ' a modify with the name emptied stops at its message and keeps the stored name
                   ClickCell(fm.dgv, "btnselect", RowOf(fm.dgv, "colSlno", "OC2"))
                   fm.txtcnamem.Text = ""
                   fm.btnModify.PerformClick()
                   ' The stored name is still RAMAN, so the empty-name check stops the modify
                   ' before anything is written.
                   Assert.Equal("RAMAN", Scalar("select name from stamping_details where meslno='OC2' and status=0"))
                   ClickCell(fm.dgv, "btnselect", RowOf(fm.dgv, "colSlno", "OC1"))
                   fm.btnRemove.PerformClick()
                   Assert.Contains("Removed the customer details", Ui.Messages)
                   ' Counted with no status filter, so removal must leave no row for OC1 at all,
                   ' rather than a row with another status.
                   Assert.Equal(0, CInt(Scalar("select count(*) from stamping_details where meslno='OC1'")))
                   fm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub OldCustomerEntry_failed_modify_with_a_changed_customer_id_leaves_the_amc_with_the_old_id()
        ' a stamped machine with no customer row, so the modify fails after the ID change is confirmed
        CustomerMachine("CI1", "KURUP", Today.AddDays(100), "D Quarter")
        ' The AMC row is for another serial, CI2, but carries the same customer ID CU-CI1 as the
        ' stamping row, so only a change of customer ID could reach it.
        Exec("insert into amc_details(company,model,meslno,customer,place,phone,fromdate,todate,amcamount,withspare,amcstatus,address,CustID,amc_no,Total_Amt,status) values('ESSAE','DS-215','CI2','KURUP','KOCHI','999','" & Today.ToString("yyyy-MM-dd") & "','" & Today.AddDays(365).ToString("yyyy-MM-dd") & "',1000,'No','With Amc','KOCHI ROAD','CU-CI1','CI2',1000,0)")
        ' The Finally deletes both rows even when an assertion fails, so CI1 and CI2 do not appear
        ' in the lists of later facts.
        Try
            Ui.Run(Sub()
                       Dim fm = F.OldCustomerEntry
                       fm.Show()
                       fm.CustType = "Old customer"
                       ClickCell(fm.dgv, "btnselect", RowOf(fm.dgv, "colSlno", "CI1"))
                       fm.txtaddress.Text = "KOCHI ROAD"
                       ' CU-CI9 differs from the stored CU-CI1, and that difference is what brings
                       ' the AMC row into the modify.
                       fm.txtCustID.Text = "CU-CI9"
                       fm.btnModify.PerformClick()
                       Assert.Contains("Failed", Ui.Messages)
                       fm.Close()
                   End Sub)
            ' Checked after the form is closed: the AMC row must still hold CU-CI1 once the modify
            ' has failed.
            Assert.Equal("CU-CI1", Scalar("select custid from amc_details where meslno='CI2' and status=0"))
        Finally
            Exec("delete from amc_details where meslno='CI2'", "delete from stamping_details where meslno='CI1'")
        End Try
    End Sub

    <Fact>
    Public Sub StampingRequest_saves_modifies_and_prints_a_request_and_moves_the_cash()
        StockMachine("SR1", "M901")
        ' Read before the request instead of assumed to be the seeded 10000, since earlier facts
        ' may already have moved the cash. The checks below use offsets from this value.
        Dim cash0 As Decimal = Scalar("select cashinhand from cashstatus where status=0")
        Ui.Run(Sub()
                   ' IDNO is set to ID35 through the company registration form, so the printed
                   ' request's IDNO column can be checked against it.
                   F.master1.CompanyMasterToolStripMenuItem1.PerformClick()
                   F.technocompanyregisteration.txtidno.Text = "ID35"
                   F.technocompanyregisteration.btnSave.PerformClick()
                   F.technocompanyregisteration.Close()
                   Dim fm = F.StampingRequest
                   fm.TrnType = "ManuFact"
                   fm.Show()
                   ' No LMO is typed; choosing PANCH1 must fill txtlmo from the seeded LMO row.
                   fm.cbopanchayath.Text = "PANCH1"
                   Assert.Equal("LMO1", fm.txtlmo.Text)
                   fm.txtAtsite.Text = "AT OFFICE"
                   fm.txtConveyance.Text = "100"
                   fm.cboCompany.Text = "ESSAE"
                   fm.cboModel.Text = "DS-215"
                   ' SR1, stocked by StockMachine, must be in the serial list once the model is
                   ' chosen.
                   Assert.Contains("SR1", fm.cbomeSlno.Items.Cast(Of Object).Select(Function(x) CStr(x)))
                   fm.cbomeSlno.Text = "SR1"
                   ' The fee must come from the seeded model's stampingcharge of 250.
                   Assert.Equal(250, Val(fm.txtFees.Text))
                   fm.txtCollectAmt.Text = "500"
                   fm.btnAdd.PerformClick()
                   ' the same machine typed again in lower case and with a space is a duplicate
                   fm.cboCompany.Text = "ESSAE"
                   fm.cboModel.Text = "DS-215"
                   ' Lower case and a trailing space must still match SR1, so the grid keeps one
                   ' row.
                   fm.cbomeSlno.Text = "sr1 "
                   fm.btnAdd.PerformClick()
                   Assert.Contains("Item already entered ", Ui.Messages)
                   Assert.Equal(1, fm.dgv.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                   fm.btnSubmit.PerformClick()
                   Assert.Contains("Successfully submitted the Request", Ui.Messages)
                   Dim reqid As String = fm.lblid.Text
                   ' The 350 paid out is the fee 250 plus conveyance 100, against 500 collected.
                   ' Starting from 10000, the balance would be 10150.
                   Assert.Equal(cash0 - 350 + 500, CDec(Scalar("select cashinhand from cashstatus where status=0")))
                   ' cst must be copied from company_master into the request row.
                   Assert.Equal(Scalar("select cst from company_master where status=0"), Scalar("select cst from stampingrequest where meslno='SR1'"))
                   ' The request is found by the id the submit left in lblid, then opened for
                   ' editing before the change.
                   fm.cbosearchid.Text = reqid
                   fm.btnSearch.PerformClick()
                   fm.btnEdit.PerformClick()
                   fm.txtConveyance.Text = "150"
                   fm.btnModify.PerformClick()
                   Assert.Contains("Successfully Modified the Request", Ui.Messages)
                   ' Raising conveyance to 150 makes the outgoing 400, so from 10000 the balance
                   ' would be 10100. The modify therefore replaces the first cash entry rather
                   ' than adding a second one.
                   Assert.Equal(cash0 - 400 + 500, CDec(Scalar("select cashinhand from cashstatus where status=0")))
                   Assert.Equal(150D, CDec(Scalar("select conveyance from stampingrequestmaster where reqid='" & reqid & "'")))
                   Assert.Equal(Scalar("select cst from company_master where status=0"), Scalar("select cst from stampingrequest where meslno='SR1'"))
                   fm.btnPrint.PerformClick()
                   Dim v = F.stamprequestprint.CrystalReportViewer1
                   ' The printed report must list exactly SR1, with quantity 1, fee 250 and the
                   ' IDNO set at the start.
                   Assert.Equal({"SR1"}, PrintsAndTaxTests.Report(v, "meslno"))
                   Assert.Equal({1.0}, PrintsAndTaxTests.Report(v, "qty").Select(Function(x) Val(x)))
                   Assert.Equal({250.0}, PrintsAndTaxTests.Report(v, "fees").Select(Function(x) Val(x)))
                   Assert.Equal({"ID35"}, PrintsAndTaxTests.Report(v, "IDNO"))
                   F.stamprequestprint.Close()
                   fm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub StampingDueList_shows_machines_due_by_quarter_and_lmo()
        ' DU1 and DU2 fall due within days and sit in different quarters. DU3, 200 days out, must
        ' stay off the list.
        CustomerMachine("DU1", "SOMAN", Today.AddDays(5), "B Quarter")
        CustomerMachine("DU2", "GOPAL", Today.AddDays(3), "C Quarter")
        CustomerMachine("DU3", "LATER", Today.AddDays(200), "B Quarter")
        Ui.Run(Sub()
                   Dim fm = F.stampingremainder
                   fm.Show()
                   ' A function, so each call reads the grid as it is after the latest filter
                   ' change. Column 4 holds the serial, and appending an empty string turns an
                   ' empty cell into text.
                   Dim listed = Function() fm.dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(4).Value & "")).ToList
                   Assert.Contains("DU1", listed())
                   Assert.Contains("DU2", listed())
                   Assert.DoesNotContain("DU3", listed())
                   ' Filtering to B Quarter keeps DU1 and drops DU2.
                   fm.cboquarter.SelectedIndex = fm.cboquarter.FindStringExact("B Quarter")
                   Assert.Contains("DU1", listed())
                   Assert.DoesNotContain("DU2", listed())
                   ' Index 0 undoes the quarter filter before the LMO filter is set. DU2 can then
                   ' only return through CIRCLE1, the lmoregion of every CustomerMachine row.
                   fm.cboquarter.SelectedIndex = 0
                   fm.cbolmo.SelectedIndex = fm.cbolmo.FindStringExact("CIRCLE1")
                   Assert.Contains("DU2", listed())
                   fm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub RvStampingRequest_saves_a_restamping_request_for_a_machine_from_the_due_list()
        ' Both machines fall due in two days, so both are on the due list.
        CustomerMachine("RV1", "VARMA", Today.AddDays(2), "A Quarter")
        CustomerMachine("RV2", "KURUP", Today.AddDays(2), "A Quarter")
        Ui.Run(Sub()
                   Dim d = F.stampingremainder
                   Dim fm = F.RvStampingRequest
                   ' Each serial is taken from the due list in turn. Selecting its row must fill
                   ' the restamping form with that serial and its CU- customer ID before Add.
                   For Each sl In {"RV1", "RV2"}
                       d.Show()
                       ClickCell(d.dgv, "btnselect", d.dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(4).Value & "" = sl).Index)
                       Assert.Equal(sl, fm.cbomeSlno.Text)
                       Assert.Equal("CU-" & sl, fm.lblCustID.Text)
                       ' Class III matches the seeded model's class.
                       fm.txtclass.Text = "III"
                       fm.txtCollectAmt.Text = "300"
                       fm.btnAdd.PerformClick()
                   Next
                   fm.txtAtsite.Text = "AT SITE"
                   fm.txtConveyance.Text = "80"
                   fm.btnSubmit.PerformClick()
                   Assert.Contains("Successfully submitted the Request", Ui.Messages)
                   ' The customer ID picked from the due list must reach the saved request row.
                   Assert.Equal("CU-RV1", Scalar("select custid from stampingrequest where meslno='RV1'"))
                   Assert.Equal(Scalar("select cst from company_master where status=0"), Scalar("select cst from stampingrequest where meslno='RV1'"))
                   Dim reqid As String = fm.lblid.Text
                   ' Read after the submit, so the modify's effect on cash is measured alone.
                   Dim cash1 As Decimal = Scalar("select cashinhand from cashstatus where status=0")
                   fm.cbosearchid.Text = reqid
                   fm.btnSearch.PerformClick()
                   fm.btnEdit.PerformClick()
                   fm.txtConveyance.Text = "90"
                   fm.btnModify.PerformClick()
                   Assert.Contains("Successfully Modified the Request", Ui.Messages)
                   Assert.Equal(90D, CDec(Scalar("select conveyance from stampingrequestmaster where reqid='" & reqid & "'")))
                   ' After the modify the request is still marked R and has exactly two detail
                   ' rows, so the modify adds no copies of the lines.
                   Assert.Equal(2, CInt(Scalar("select count(*) from stampingrequestmaster m inner join stampingrequest r on r.reqid=m.reqid where m.StampForm='R' and m.reqid='" & reqid & "'")))
                   ' Conveyance rising from 80 to 90 takes 10 more out of cash; for example, 10000
                   ' before the modify becomes 9990.
                   Assert.Equal(cash1 - 10, CDec(Scalar("select cashinhand from cashstatus where status=0")))
                   fm.btnPrint.PerformClick()
                   ' Both machines print, in the order they were added.
                   Assert.Equal({"RV1", "RV2"}, PrintsAndTaxTests.Report(F.stamprequestprint.CrystalReportViewer1, "meslno"))
                   F.stamprequestprint.Close()
                   fm.Close()
                   d.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub StampingRequest_modify_saves_the_changed_request_date()
        StockMachine("SD1", "M905")
        Ui.Run(Sub()
                   Dim fm = F.StampingRequest
                   fm.TrnType = "ManuFact"
                   fm.Show()
                   fm.cbopanchayath.Text = "PANCH1"
                   fm.txtAtsite.Text = "AT OFFICE"
                   fm.txtConveyance.Text = "100"
                   fm.cboCompany.Text = "ESSAE"
                   fm.cboModel.Text = "DS-215"
                   fm.cbomeSlno.Text = "SD1"
                   fm.txtCollectAmt.Text = "500"
                   fm.btnAdd.PerformClick()
                   fm.btnSubmit.PerformClick()
                   Assert.Contains("Successfully submitted the Request", Ui.Messages)
                   Dim reqid As String = fm.lblid.Text
                   fm.cbosearchid.Text = reqid
                   fm.btnSearch.PerformClick()
                   fm.btnEdit.PerformClick()
                   ' The request date is moved back one day and read back below.
                   fm.dtpReqDate.Value = Today.AddDays(-1)
                   fm.btnModify.PerformClick()
                   Assert.Contains("Successfully Modified the Request", Ui.Messages)
                   ' Only the date part is compared, since the stored value is read back as a full
                   ' date and time.
                   Assert.Equal(Today.AddDays(-1), CDate(Scalar("select reqdate from stampingrequestmaster where reqid='" & reqid & "'")).Date)
                   fm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub StampingDueList_selects_a_machine_with_no_panchayath_lmo_or_circle()
        ' Inserted directly, leaving panchayath, lmo, lmoregion and certno unset. The stampdate is
        ' 363 days back and the todate two days ahead, so the machine is due.
        Exec("insert into stamping_details(code,company,model,meslno,capacity,stampdate,todate,stampstatus,soldstatus,name,place,phone,stampquarter,custtype,custid,machine_id) values('ME1','ESSAE','DS-215','NL1','30 KG','" & Today.AddDays(-363).ToString("yyyy-MM-dd") & "','" & Today.AddDays(2).ToString("yyyy-MM-dd") & "',1,1,'MENON','KOCHI','999','A Quarter','old','CU-NL1','M-NL1')")
        Ui.Run(Sub()
                   Dim d = F.stampingremainder
                   d.Show()
                   ' Selecting this row must still fill the serial and customer ID, even though
                   ' its place fields are empty.
                   ClickCell(d.dgv, "btnselect", d.dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(4).Value & "" = "NL1").Index)
                   Dim fm = F.RvStampingRequest
                   Assert.Equal("NL1", fm.cbomeSlno.Text)
                   Assert.Equal("CU-NL1", fm.lblCustID.Text)
                   fm.Close()
                   d.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub StampingRemoveList_lists_live_stampings_and_finds_them_by_name()
        ' Two live stampings with different names, so a name search can tell them apart.
        CustomerMachine("RL1", "NAIR", Today.AddDays(100), "D Quarter")
        CustomerMachine("RL2", "PILLAI", Today.AddDays(100), "D Quarter")
        Ui.Run(Sub()
                   Dim fm = F.stamping_removelist
                   fm.Show()
                   Dim listed = Function() fm.dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(4).Value & "")).ToList
                   Assert.Contains("RL1", listed())
                   Assert.Contains("RL2", listed())
                   ' Searching NAIR must keep RL1 and drop RL2.
                   fm.txtname.Text = "NAIR"
                   fm.btnsearch.PerformClick()
                   Assert.Contains("RL1", listed())
                   Assert.DoesNotContain("RL2", listed())
                   fm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub OvStamping_records_the_stamping_of_a_ticked_machine()
        StockMachine("OV1", "M911")
        Ui.Run(Sub()
                   Dim fm = F.Ovstamping
                   fm.Show()
                   ' Only OV1's row is ticked in the select column, marking it as the machine to
                   ' stamp.
                   fm.dgv1.Rows(RowOf(fm.dgv1, "colMeslno", "OV1")).Cells("colSelect").Value = True
                   ' No LMO is typed, yet the saved row must hold LMO1, so the panchayath choice
                   ' has to supply it.
                   fm.cbopanchayath.SelectedIndex = fm.cbopanchayath.FindStringExact("PANCH1")
                   fm.txtcertno.Text = "OVC1"
                   fm.btnSave.PerformClick()
                   Assert.Contains("Stamping details saved", Ui.Messages)
                   ' The stamped machine must no longer have a row in dgv1.
                   Assert.Equal(-1, RowOf(fm.dgv1, "colMeslno", "OV1"))
                   fm.Close()
               End Sub)
        Assert.Equal(1, CInt(Scalar("select count(*) from stamping_details where meslno='OV1' and stampstatus=1 and certno='OVC1' and lmo='LMO1'")))
        ' Saving must also write a machine_history row with purpose stamping, carrying the machine
        ' ID M911 from the stock row.
        Assert.Equal(1, CInt(Scalar("select count(*) from machine_history where meslno='OV1' and purpose='stamping' and machine_id='M911'")))
    End Sub

    <Fact>
    Public Sub UnstampedStock_lists_the_machine_and_stamps_it_and_the_stamping_report_shows_it()
        StockMachine("US1", "M921")
        Ui.Run(Sub()
                   Dim fm = F.Stamping
                   fm.Show()
                   ' Searching by the prefix US must match only US1, with the total quantity label
                   ' at 1.
                   fm.txtsearchslno.Text = "US"
                   Assert.Equal(1, fm.dgv1.Rows.Count)
                   Assert.Equal("1", fm.lblTotQty.Text)
                   ' The stamp button of row 0 opens Ovstamping for that one machine, with its
                   ' grid hidden.
                   ClickCell(fm.dgv1, "btnstamp", 0)
                   Dim o = F.Ovstamping
                   Assert.False(o.dgv1.Visible)
                   o.cbopanchayath.SelectedIndex = o.cbopanchayath.FindStringExact("PANCH1")
                   o.txtcertno.Text = "USC1"
                   o.btnSave.PerformClick()
                   Assert.Contains("Stamping details saved", Ui.Messages)
                   ' After the refresh the search is typed again and must find nothing, since US1
                   ' is now stamped.
                   fm.btnRefresh.PerformClick()
                   fm.txtsearchslno.Text = "US"
                   Assert.Equal(0, fm.dgv1.Rows.Count)
                   fm.Close()
                   ' The stamping report opened from the menu must list the new certificate USC1.
                   F.master1.StampingReportToolStripMenuItem.PerformClick()
                   Dim r = F.stampingDetails
                   Assert.Contains("USC1", r.dgv.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells("colcertno").Value & "")))
                   r.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub StampingEntry_imports_the_loaded_stamping_rows()
        Ui.Run(Sub()
                   Dim fm = F.StampingEntry
                   fm.Show()
                   ' The loaded rows are built as a DataTable of text columns named as the import
                   ' reads them. The stamp date is given in the current culture's short date
                   ' format.
                   Dim t As New DataTable
                   For Each c In {"company", "model", "meslno", "stampdate", "certno", "panchayath", "lmo", "lmoregion"}
                       t.Columns.Add(c)
                   Next
                   t.Rows.Add("ESSAE", "DS-215", "EX1", Today.AddDays(-30).ToShortDateString, "EXC1", "PANCH1", "LMO1", "CIRCLE1")
                   fm.dgv.DataSource = t
                   fm.btnSave.PerformClick()
                   Assert.Contains("Stamping details imported", Ui.Messages)
                   fm.Close()
               End Sub)
        ' The imported row must be stored as stamped, with its certificate.
        Assert.Equal(1, CInt(Scalar("select count(*) from stamping_details where meslno='EX1' and stampstatus=1 and certno='EXC1'")))
    End Sub
End Class
