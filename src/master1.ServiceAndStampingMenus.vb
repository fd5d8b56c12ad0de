' Handles the main window's menu clicks, most of which open a child form through its Visual Basic
' default instance. Each such handler makes this form the child's MDI parent, shows it, moves it
' to the client area's top-left corner and sets its window state to Normal. Several service menus
' call Machine_Wise_Service and open one of two forms depending on its result. The logout handler
' asks for confirmation, closes a long list of forms, clears the login form and then closes this
' window. The exit handler closes this window and brings the company selection forms back.
Partial Public Class master1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the stamping entry form as an MDI child. If the form is already open, Show just
    ''' activates it, so repeated clicks never create a second copy of the default instance.
    ''' </summary>
    Private Sub SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SToolStripMenuItem.Click
        StampingEntry.MdiParent = Me
        StampingEntry.Show()
        ' Location is set after Show so that it replaces whatever position the form took when
        ' first displayed, and each child starts at the top-left of the client area.
        StampingEntry.Location = New Point(0, 0)
        ' Setting Normal restores a child that was left minimized or maximized, so every reopened
        ' form comes back at its usual size.
        StampingEntry.WindowState = FormWindowState.Normal
    End Sub

    Private Sub StatusReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusReportToolStripMenuItem.Click
        StatusReport.MdiParent = Me
        StatusReport.Show()
        StatusReport.Location = New Point(0, 0)
        StatusReport.WindowState = FormWindowState.Normal
    End Sub
    Private Sub ReorderlistToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReorderlistToolStripMenuItem.Click
        Reorderlist.MdiParent = Me
        Reorderlist.Show()
        Reorderlist.Location = New Point(0, 0)
        Reorderlist.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' The pricelist form opens for this generically named menu item in the same way as the other
    ''' child forms.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        pricelist.MdiParent = Me
        pricelist.Show()
        pricelist.Location = New Point(0, 0)
        pricelist.WindowState = FormWindowState.Normal
    End Sub

    Private Sub GroupStampingToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupStampingToolStripMenuItem1.Click
        Ovstamping.MdiParent = Me
        Ovstamping.Show()
        Ovstamping.Location = New Point(0, 0)
        Ovstamping.WindowState = FormWindowState.Normal
    End Sub
    Private Sub RequestReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RequestReportToolStripMenuItem.Click
        StamprequestReport.MdiParent = Me
        StamprequestReport.Show()
        StamprequestReport.Location = New Point(0, 0)
        StamprequestReport.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Handles clicks from two different menu items, so both open the same stamping details form.
    ''' </summary>
    Private Sub StampingReportToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampingReportToolStripMenuItem2.Click, StampingReportToolStripMenuItem.Click
        stampingDetails.MdiParent = Me
        stampingDetails.Show()
        stampingDetails.Location = New Point(0, 0)
        stampingDetails.WindowState = FormWindowState.Normal
    End Sub
    Private Sub StampingDueListToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampingDueListToolStripMenuItem.Click
        ' Here Show runs before MdiParent is assigned, so on first use the form is created and its
        ' Load event raised before it is moved inside this window. Many handlers below use this
        ' same order.
        stampingremainder.Show()
        stampingremainder.MdiParent = Me
        stampingremainder.Location = New Point(0, 0)
        stampingremainder.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if it is attached with AddHandler. Unlike the other
    ''' handlers, it leaves WindowState unchanged.
    ''' </summary>
    Private Sub CompanyRegisterationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        companyregistrationmaster.MdiParent = Me
        companyregistrationmaster.Show()
        companyregistrationmaster.Location = New Point(0, 0)
    End Sub

    Private Sub PurchaseListToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseListToolStripMenuItem1.Click
        machinepurchasesearch.Show()
        machinepurchasesearch.MdiParent = Me
        machinepurchasesearch.Location = New Point(0, 0)
        machinepurchasesearch.WindowState = FormWindowState.Normal
    End Sub
    Private Sub BalancePaymentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalancePaymentToolStripMenuItem.Click
        balancesearch.Show()
        balancesearch.MdiParent = Me
        balancesearch.Location = New Point(0, 0)
        balancesearch.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Logout only goes ahead when the user answers Yes in the Yes/No box. Any other answer leaves
    ''' every form as it was.
    ''' </summary>
    Private Sub LoginToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoginToolStripMenuItem.Click
        Dim result As MsgBoxResult
        result = MsgBox("This will end your session", MsgBoxStyle.YesNo)

        If result = MsgBoxResult.Yes Then
            ' Closing a form through its default instance disposes it, so the next menu click that
            ' refers to that form gets a fresh default instance with empty fields. If the instance
            ' was never used, the reference creates one before Close runs.
            machinemaster.Close()
            OpeningStockEntryOld.Close()
            LmoMaster.Close()
            engineermaster.Close()
            technocompanyregisteration.Close()
            pricelist.Close()
            OldCustomerEntry.Close()
            ImportIems.Close()

            ' The stamping, purchase and stock forms are closed here, which includes the ones
            ' opened by this file's handlers.
            StampingEntry.Close()
            machinepurchaseentryvbOld.Close()
            purchaseaccountsOld.Close()
            sundrydetailsOld.Close()
            chequedetails.Close()
            machinepurchasesearch.Close()

            StockReport.Close()

            Reorderlist.Close()

            ' The sales, stamping-report and delivery forms are closed before the service forms
            ' that follow.
            Stamping.Close()
            machinesalessearch.Close()
            RvStampingRequest.Close()
            StamprequestReport.Close()
            Ovstamping.Close()
            stampingDetails.Close()
            stampedstockreport.Close()
            stampingremainder.Close()
            machinesalesentry.Close()
            salesaccountsOld.Close()
            dcqueue.Close()
            dcaccounts.Close()
            balancesearch.Close()

            ' Only the "Old" variants of the AMC forms are closed here, along with the complaint
            ' and service forms that follow. The non-Old variants opened by the
            ' Machine_Wise_Service branches are not in this list.
            amccreationOld.Close()
            amcreportOld.Close()
            AmcRemainder.Close()
            AmcVisitingEntryOld.Close()
            complaintregisterOld.Close()
            engineerassignwork.Close()
            ComplaintReg_print.Close()
            servicedetailsOld.Close()
            otherexpenses.Close()
            bankdetails.Close()

            salesexecutivereport.Close()
            serviceworkreportOld.Close()
            customerhistory.Close()
            Repair_Register.Close()

            ' The menu is disabled first, so no further menu click can open a child in this window
            ' while it is being torn down.
            MenuStrip1.Enabled = False
            login.Show()
            ' Both credential boxes are cleared so the next user starts from an empty login form.
            login.Txt_pwd.Text = ""
            login.Txt_user.Text = ""
            ' The login form is focused first and then its user box, so the caret lands where the
            ' user name is typed.
            login.Focus()
            login.Txt_user.Focus()
            ' Closing an MDI parent also closes the MDI children still open inside it. The master
            ' form's default instance is only hidden, not closed.
            Me.Close()
            master.Hide()
        End If

    End Sub
    ''' <summary>
    ''' Exit closes this window and hides master, then shows both company selection forms. It does
    ''' not ask for confirmation and does not close the child forms one by one as logout does.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
        master.Hide()
        selectcom_name.Show()
        SelectCompany.Show()
        ' Clearing the combo text means no company is preselected when the selection form comes
        ' back.
        SelectCompany.cmbcompany.Text = ""
    End Sub
    ''' <summary>
    ''' Cash handling, bank, receipt, payment and deposit menus each open their form with MdiParent
    ''' set before Show.
    ''' </summary>
    Private Sub CashInHandToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashInHandToolStripMenuItem.Click
        cashinhand.MdiParent = Me
        cashinhand.Show()
        cashinhand.Location = New Point(0, 0)
        cashinhand.WindowState = FormWindowState.Normal
    End Sub
    Private Sub CashBalanceReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashBalanceReportToolStripMenuItem.Click
        cashinhandreport.MdiParent = Me
        cashinhandreport.Show()
        cashinhandreport.Location = New Point(0, 0)
        cashinhandreport.WindowState = FormWindowState.Normal
    End Sub
    Private Sub BankCreationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankCreationToolStripMenuItem.Click
        Bankcreation.MdiParent = Me
        Bankcreation.Show()
        Bankcreation.Location = New Point(0, 0)
        Bankcreation.WindowState = FormWindowState.Normal
    End Sub
    Private Sub ReceipEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceipEntryToolStripMenuItem.Click
        Receipt.MdiParent = Me
        Receipt.Show()
        Receipt.Location = New Point(0, 0)
        Receipt.WindowState = FormWindowState.Normal
    End Sub
    Private Sub ReceiptReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiptReportToolStripMenuItem.Click
        ReceiptEntryReport.MdiParent = Me
        ReceiptEntryReport.Show()
        ReceiptEntryReport.Location = New Point(0, 0)
        ReceiptEntryReport.WindowState = FormWindowState.Normal
    End Sub
    Private Sub PaymentEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentEntryToolStripMenuItem.Click
        PaymentEntry.MdiParent = Me
        PaymentEntry.Show()
        PaymentEntry.Location = New Point(0, 0)
        PaymentEntry.WindowState = FormWindowState.Normal
    End Sub
    Private Sub PaymentReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentReportToolStripMenuItem.Click
        paymentreport.MdiParent = Me
        paymentreport.Show()
        paymentreport.Location = New Point(0, 0)
        paymentreport.WindowState = FormWindowState.Normal
    End Sub
    Private Sub DepositToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepositToolStripMenuItem.Click
        Depositform.MdiParent = Me
        Depositform.Show()
        Depositform.Location = New Point(0, 0)
        Depositform.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' The sales list opens with Show first, like the other list and search handlers below.
    ''' </summary>
    Private Sub SalesListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesListToolStripMenuItem.Click
        machinesalessearch.Show()
        machinesalessearch.MdiParent = Me
        machinesalessearch.Location = New Point(0, 0)
        machinesalessearch.WindowState = FormWindowState.Normal
    End Sub
    Private Sub StampedStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampedStockToolStripMenuItem.Click
        stampedstockreport.Show()
        stampedstockreport.MdiParent = Me
        stampedstockreport.Location = New Point(0, 0)
        stampedstockreport.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Machine_Wise_Service decides which AMC creation form opens. When it returns True the "Old"
    ''' form is used, otherwise the newer one. The result is checked on every click, so a change in
    ''' its answer takes effect the next time the menu is used.
    ''' </summary>
    Private Sub AmcEntryRenewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmcEntryRenewToolStripMenuItem.Click
        If Machine_Wise_Service() = True Then

            amccreationOld.Show()
            amccreationOld.MdiParent = Me
            amccreationOld.Location = New Point(0, 0)
            amccreationOld.WindowState = FormWindowState.Normal

        Else


            amccreation.Show()
            amccreation.MdiParent = Me
            amccreation.Location = New Point(0, 0)
            amccreation.WindowState = FormWindowState.Normal

        End If

    End Sub
    ''' <summary>
    ''' Follows the same Machine_Wise_Service choice as AMC entry, here between two AMC report
    ''' forms.
    ''' </summary>
    Private Sub CustomerListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerListToolStripMenuItem.Click

        If Machine_Wise_Service() = True Then


            amcreportOld.Show()
            amcreportOld.MdiParent = Me
            amcreportOld.Location = New Point(0, 0)
            amcreportOld.WindowState = FormWindowState.Normal
        Else

            amcreport.Show()
            amcreport.MdiParent = Me
            amcreport.Location = New Point(0, 0)
            ' Only the newer report form has its first grid column hidden. This is done after
            ' Show, so any columns built while the form loads already exist. dgvH must hold at
            ' least one column here, or Columns(0) throws ArgumentOutOfRangeException.
            amcreport.dgvH.Columns(0).Visible = False
            amcreport.WindowState = FormWindowState.Normal

        End If


    End Sub
    ''' <summary>
    ''' The AMC due list has a single form and no Machine_Wise_Service check.
    ''' </summary>
    Private Sub DueListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueListToolStripMenuItem.Click
        AmcRemainder.Show()
        AmcRemainder.MdiParent = Me
        AmcRemainder.Location = New Point(0, 0)
        AmcRemainder.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Visiting entry chooses its form with Machine_Wise_Service: True opens AmcVisitingEntryOld,
    ''' False opens AmcVisitingEntry.
    ''' </summary>
    Private Sub VisitingEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitingEntryToolStripMenuItem.Click

        If Machine_Wise_Service() = True Then


            AmcVisitingEntryOld.Show()
            AmcVisitingEntryOld.MdiParent = Me
            AmcVisitingEntryOld.Location = New Point(0, 0)
            AmcVisitingEntryOld.WindowState = FormWindowState.Normal
        Else

            AmcVisitingEntry.Show()
            AmcVisitingEntry.MdiParent = Me
            AmcVisitingEntry.Location = New Point(0, 0)
            AmcVisitingEntry.WindowState = FormWindowState.Normal
        End If

    End Sub
    ''' <summary>
    ''' Complaint registration uses the same two-way choice. Engineer assignment and complaint
    ''' printing below do not branch.
    ''' </summary>
    Private Sub RegistrationToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrationToolStripMenuItem1.Click
        If Machine_Wise_Service() = True Then

            complaintregisterOld.Show()
            complaintregisterOld.MdiParent = Me
            complaintregisterOld.Location = New Point(0, 0)
            complaintregisterOld.WindowState = FormWindowState.Normal
        Else


            complaintregister.Show()
            complaintregister.MdiParent = Me
            complaintregister.Location = New Point(0, 0)
            complaintregister.WindowState = FormWindowState.Normal

        End If
    End Sub
    Private Sub AssignWorkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignWorkToolStripMenuItem.Click
        engineerassignwork.Show()
        engineerassignwork.MdiParent = Me
        engineerassignwork.Location = New Point(0, 0)
        engineerassignwork.WindowState = FormWindowState.Normal
    End Sub
    Private Sub ComplaintRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComplaintRegisterToolStripMenuItem.Click
        ComplaintReg_print.Show()
        ComplaintReg_print.MdiParent = Me
        ComplaintReg_print.Location = New Point(0, 0)
        ComplaintReg_print.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Service details opens servicedetailsOld when Machine_Wise_Service is True and servicedetails
    ''' otherwise. Only the Old one is closed during logout.
    ''' </summary>
    Private Sub ServiceDetailsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceDetailsToolStripMenuItem1.Click

        If Machine_Wise_Service() = True Then

            servicedetailsOld.Show()
            servicedetailsOld.MdiParent = Me
            servicedetailsOld.Location = New Point(0, 0)
            servicedetailsOld.WindowState = FormWindowState.Normal

        Else


            servicedetails.Show()
            servicedetails.MdiParent = Me
            servicedetails.Location = New Point(0, 0)
            servicedetails.WindowState = FormWindowState.Normal
        End If


    End Sub
    ''' <summary>
    ''' Purchase and sales returns open their entry forms. The two list handlers after them open the
    ''' matching list forms.
    ''' </summary>
    Private Sub PurchaseReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseReturnToolStripMenuItem.Click
        PurchaseReturn.Show()
        PurchaseReturn.MdiParent = Me
        PurchaseReturn.Location = New Point(0, 0)
        PurchaseReturn.WindowState = FormWindowState.Normal
    End Sub
    Private Sub SalesReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReturnToolStripMenuItem.Click
        MachineSalesReturn.Show()
        MachineSalesReturn.MdiParent = Me
        MachineSalesReturn.Location = New Point(0, 0)
        MachineSalesReturn.WindowState = FormWindowState.Normal
    End Sub
    Private Sub PurchaseReturnListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseReturnListToolStripMenuItem.Click
        ' The purchase return list menu opens the Btnprnt form with the same show, reparent,
        ' position and state steps.
        Btnprnt.Show()
        Btnprnt.MdiParent = Me
        Btnprnt.Location = New Point(0, 0)
        Btnprnt.WindowState = FormWindowState.Normal
    End Sub
    Private Sub SalesReturnListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReturnListToolStripMenuItem.Click
        SalesReturnList.Show()
        SalesReturnList.MdiParent = Me
        SalesReturnList.Location = New Point(0, 0)
        SalesReturnList.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Opens the warranty customer list as a top-left MDI child at normal size.
    ''' </summary>
    Private Sub WarrentyCustomersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WarrentyCustomersToolStripMenuItem.Click
        WarrantyCustomerList.Show()
        WarrantyCustomerList.MdiParent = Me
        WarrantyCustomerList.Location = New Point(0, 0)
        WarrantyCustomerList.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' The cheque details menu opens Bankchequedetails. This is a different form from
    ''' chequedetails, which logout closes.
    ''' </summary>
    Private Sub ChequeDetailsToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChequeDetailsToolStripMenuItem2.Click
        Bankchequedetails.Show()
        Bankchequedetails.MdiParent = Me
        Bankchequedetails.Location = New Point(0, 0)
        Bankchequedetails.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Handles both the add-customer and new-AMC-customer menu items. Both reuse the
    ''' OldCustomerEntry form and mark it for a new customer.
    ''' </summary>
    Private Sub AddNewCustomerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewCustomerToolStripMenuItem.Click, NewAmcCustomerToolStripMenuItem.Click
        ' The caption is set before Show, so the form first appears with the new-customer title.
        OldCustomerEntry.Text = "New Customer Entry"
        OldCustomerEntry.Show()
        ' CustType is assigned after Show. On the form's first display, any code in its Load event
        ' therefore sees the value CustType held before this assignment.
        OldCustomerEntry.CustType = "New customer"
        OldCustomerEntry.MdiParent = Me
        OldCustomerEntry.Location = New Point(0, 0)
        OldCustomerEntry.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' The trial balance always opens the Old form. There is no Machine_Wise_Service check here,
    ''' unlike the AMC and service menus.
    ''' </summary>
    Private Sub TrialBalanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrialBalanceToolStripMenuItem.Click
        TrialBalanceOld.Show()
        TrialBalanceOld.MdiParent = Me
        TrialBalanceOld.Location = New Point(0, 0)
        TrialBalanceOld.WindowState = FormWindowState.Normal
    End Sub


End Class
