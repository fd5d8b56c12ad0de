''' <summary>
''' The company the tests that inherit JobsTest work in, made as a new user makes it: registered and signed in
''' (Session), then a financial year, a machine model, cash in hand, a bank account, the company details, an
''' LMO and a sales executive entered on their forms; machines bought and sold through the purchase and sales
''' entry forms, AMCs and complaints through theirs. Each step is one user action after a pause (Act).
''' </summary>
Public MustInherit Class JobsTest
    Private Shared ready As Boolean

    ''' <summary>Signs in to the jobs company (master1, or master2 for spares) with its masters entered once.</summary>
    Public Shared Sub Jobs(Optional spares As Boolean = False)
        GC.Collect() : GC.WaitForPendingFinalizers()
        Ui.Run(Sub() SignInTo("JOBS", spares))
        If ready Then Return
        ready = True
        Ui.Run(Sub()
                   With F.Financialyear_settings
                       .Show()
                       Dim y As Integer = If(Today.Month >= 4, Today.Year, Today.Year - 1)
                       .dtpFrom.Value = New Date(y, 4, 1)
                       .dtpTo.Value = New Date(y + 1, 3, 31)
                       .btnAdd.PerformClick()
                       Click(.dgv, 0, 1, "OnCellClick")
                       .btnSetCurrent.PerformClick()
                       .Close()
                   End With
                   With F.machinemaster
                       .Show()
                       .txtcompany.Text = "USHA" : .txtmodel.Text = "XL200" : .txtcapacity.Text = "30" : .txtcapacitymeasure.Text = "KG"
                       .txtsensitivity.Text = "5" : .txtsensmeasure.Text = "G" : .txtminvalue.Text = "100" : .txtminunit.Text = "G"
                       .txtmaxvalue.Text = "30" : .txtmaxunit.Text = "KG" : .txtguaranty.Text = "1" : .txtpprice.Text = "8000"
                       .txtsprice.Text = "10000" : .txttax.Text = "18" : .txtclass.Text = "III" : .txthsn.Text = "8423" : .txtstampingcharge.Text = "250"
                       .bntAdd.PerformClick()
                       .Close()
                   End With
                   F.cashinhand.Show()
                   F.cashinhand.txtAmount.Text = "100000"
                   F.cashinhand.btnSave.PerformClick()
                   F.cashinhand.Close()
                   With F.Bankcreation
                       .Show()
                       .txtbname.Text = "SBI" : .txtplace.Text = "TVM" : .txtaccno.Text = "1111" : .txtiamt.Text = "50000"
                       .btnadd.PerformClick()
                       .Close()
                   End With
                   F.master1.CompanyMasterToolStripMenuItem1.PerformClick()
                   With F.technocompanyregisteration
                       .txtregaddress.Text = "MAIN ROAD" : .txtregphone.Text = "0471222333" : .txtregmobile.Text = "9847000000"
                       .txtregemail.Text = "jobs@example.com" : .txtcst.Text = "CST1" : .txttin.Text = "TIN1"
                       .txtdealershipno.Text = "DL-1" : .txtrepairno.Text = "RP-1" : .txtwmmlno.Text = "WM-1" : .txtidno.Text = "ID-1"
                       .btnSave.PerformClick()
                       .Close()
                   End With
                   With F.LmoMaster
                       .Show()
                       .txtLmo.Text = "LMO1" : .txtLmoRegion.Text = "CIRCLE1" : .txtpanchayath.Text = "PANCH1" : .txtlmoaddress.Text = "ADDR" : .txtPhone.Text = "12345"
                       .btnEnter.PerformClick()
                       .Close()
                   End With
                   With F.engineermaster
                       .Show()
                       .txtName.Text = "OFFICE" : .txtphone.Text = "9847" : .txtdesignation.SelectedIndex = 0 : .txtaddress.Text = "ADDR"
                       .bntAdd.PerformClick()
                       .Close()
                   End With
               End Sub)
    End Sub

    ''' <summary>Buys USHA XL200 machines by serial number on the purchase entry form, paid 1000 in cash.</summary>
    Public Shared Sub Buy(bill As String, ParamArray serials() As String)
        Act(Sub()
                   Menu(F.master1.EntryToolStripMenuItem)
                   With F.machinepurchaseentryvbOld
                       .txtInvoiceNo.Text = bill : .txtDistributer.Text = "ACME SCALES" : .txtplace.Text = "KOCHI"
                       .txtSalesman.Text = "ROAD" : .txtRemarks.Text = "NA"
                   End With
               End Sub)
        For Each sl In serials
            Act(Sub()
                     With F.machinepurchaseentryvbOld
                         .cbocompany.Text = "USHA" : .cbomodel.Text = "XL200" : .txtSLNo.Text = sl
                         .txtPPrice.Text = "8000" : .txttax.Text = "18" : .txtSPrice.Text = "10000" : .txtStax.Text = "18"
                         .btnAdd.PerformClick()
                     End With
                 End Sub)
        Next
        Act(Sub()
                 F.machinepurchaseentryvbOld.rb1.Checked = True
                 F.machinepurchaseentryvbOld.txtPAmt.Text = "1000"
                 F.machinepurchaseentryvbOld.btnPurchase.PerformClick()
                 F.machinepurchaseentryvbOld.Close()
             End Sub)
    End Sub

    ''' <summary>Sells machines to a customer on the sales entry form (cash, the given amount paid).</summary>
    Public Shared Sub Sell(customer As String, paid As String, ParamArray serials() As String)
        SellAs("Domestic", customer, paid, serials)
    End Sub

    ''' <summary>Sells machines of the given sale type (Stamped, Domestic or DC), with one year's warranty.</summary>
    Public Shared Sub SellAs(saleType As String, customer As String, paid As String, ParamArray serials() As String)
        Act(Sub() Menu(F.master1.ToolStripMenuItem2))
        Act(Sub()
                 With F.machinesalesentry
                     .cboSaleType.Text = saleType : .txtName.Text = customer : .txtaddress.Text = "MARKET ROAD"
                     .txtplace.Text = "KOLLAM" : .txtPhone.Text = "9847111111" : .cboexecutive.Text = "OFFICE"
                 End With
             End Sub)
        For Each sl In serials
            Act(Sub()
                     With F.machinesalesentry
                         .cboCompany.Text = "USHA" : .cboModel.Text = "XL200" : .cbomeslno.Text = sl : .txtPrice.Text = "10000"
                         .btnAdd.PerformClick()
                     End With
                 End Sub)
        Next
        Act(Sub()
                 With F.machinesalesentry
                     .cbomode.SelectedIndex = 1
                     .rb1.Checked = True
                     .txtPaidAmt.Text = paid
                     .btnSubmit.PerformClick()
                     .Close()
                 End With
             End Sub)
    End Sub

    ''' <summary>One user action on the UI thread after a pause (Idle).</summary>
    Public Shared Sub Act(action As Action)
        Idle()
        Ui.Run(action)
    End Sub

    ''' <summary>Runs a statement on the signed-in company's database (rows that other areas' forms leave).</summary>
    Public Shared Sub Exec(sql As String)
        Session.Exec(sql)
    End Sub

    ''' <summary>
    ''' The pause between a user's clicks: the program leaves its connections open for the collector to give back to
    ''' the pool, which it does between clicks, not within one.
    ''' </summary>
    Public Shared Sub Idle()
        GC.Collect() : GC.WaitForPendingFinalizers() : GC.Collect()
        SqlConnection.ClearAllPools()
    End Sub

    ''' <summary>An AMC of a new customer for USHA XL200 machines on the AMC entry form (the default, not machine wise).</summary>
    Public Shared Sub Amc(customer As String, ParamArray serials() As String)
        Act(Sub()
                   Menu(F.master1.AmcEntryRenewToolStripMenuItem)
                   With F.amccreation
                       .Rbnew.Checked = True
                       .txtcnamem.Text = customer : .txtAddress.Text = "SHOP ROAD" : .txtplace.Text = "KOLLAM" : .txtphone.Text = "9847111111"
                       For Each sl In serials
                           .txtcompanym.Text = "USHA" : .txtmodelm.Text = "XL200" : .txtslnom.Text = sl
                           .BtnAdd.PerformClick()
                       Next
                       .txtamount.Text = "3000"
                       .rb1.Checked = True
                       .btnrenew.PerformClick()
                       .Close()
                   End With
               End Sub)
    End Sub

    ''' <summary>Registers a complaint of a new customer on the complaint register (not machine wise).</summary>
    Public Shared Sub Complaint(customer As String, slno As String)
        Act(Sub()
                   Menu(F.master1.RegistrationToolStripMenuItem1)
                   With F.complaintregister
                       .Rbnew.Checked = True
                       .txtcnamem.Text = customer : .txtaddress.Text = "SHOP ROAD" : .txtplace.Text = "KOLLAM" : .txtphone.Text = "9847333333"
                       .txtcompanym.Text = "USHA" : .txtmodelm.Text = "XL200" : .txtslnom.Text = slno : .txtcomplaint.Text = "DISPLAY NOT WORKING"
                       GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(.txtcomplaint, {New KeyEventArgs(Keys.Enter)})
                       .Btnregister.PerformClick()
                       .Close()
                   End With
               End Sub)
    End Sub

    ''' <summary>Opens a menu item as the user clicks it, the message list cleared first.</summary>
    Public Shared Sub Menu(item As ToolStripMenuItem)
        Idle()
        Ui.ClearMessages()
        item.PerformClick()
    End Sub
End Class
