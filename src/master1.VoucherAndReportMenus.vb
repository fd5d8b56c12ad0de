' Handles the main MDI window's menu clicks for masters, manufacturing, vouchers, bank and stock
' reports, and settings. Most handlers make a form's default instance a child of this window, show
' it at the top-left corner and restore its normal size. Some forms serve two menu items and learn
' their mode from a field, label or combo index that the handler sets. Where two versions of a
' screen exist, a check picks which one opens: IsEngineerWise, Purch_Without_Meslno, a user menu
' permission or the GST status. The quotation item fills a table from mechine_details for the
' print preview, and load_GST_Status reads the company's GST flag.
Imports System.Data.SqlClient
Partial Public Class master1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The default instance is shown and moved to the top-left of the MDI client area. Setting
    ''' WindowState to Normal brings back a minimised or maximised form at its usual size. Because
    ''' the default instance stays alive while open, clicking the item again reuses the same window
    ''' instead of opening a second one.
    ''' </summary>
    Private Sub ProductMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductMasterToolStripMenuItem.Click
        ManufacturingMaster.MdiParent = Me
        ManufacturingMaster.Show()
        ManufacturingMaster.Location = New Point(0, 0)
        ManufacturingMaster.WindowState = FormWindowState.Normal

    End Sub

    
    ''' <summary>
    ''' Opens the older manufacturing screen when IsEngineerWise returns True and the current one
    ''' otherwise. Both go through the same show-and-position steps.
    ''' </summary>
    Private Sub ManufacturingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManufacturingToolStripMenuItem.Click
        If IsEngineerWise() = True Then
            Manufacturing_ItemsOld.MdiParent = Me
            Manufacturing_ItemsOld.Show()
            Manufacturing_ItemsOld.Location = New Point(0, 0)
            Manufacturing_ItemsOld.WindowState = FormWindowState.Normal
        Else
            Manufacturing_Items.MdiParent = Me
            Manufacturing_Items.Show()
            Manufacturing_Items.Location = New Point(0, 0)
            Manufacturing_Items.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub ManufacturedStockEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManufacturedStockEntryToolStripMenuItem.Click
        ' Here True opens ManufacturedStockEntry and False opens ManufacturedStockEntryOld.
        If Purch_Without_Meslno() = True Then
            ManufacturedStockEntry.MdiParent = Me
            ManufacturedStockEntry.Show()
            ManufacturedStockEntry.Location = New Point(0, 0)
            ManufacturedStockEntry.WindowState = FormWindowState.Normal
        Else
            ManufacturedStockEntryOld.MdiParent = Me
            ManufacturedStockEntryOld.Show()
            ManufacturedStockEntryOld.Location = New Point(0, 0)
            ManufacturedStockEntryOld.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub ProfitAndLossAccountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfitAndLossAccountsToolStripMenuItem.Click
        ProfitAndLossAccount.MdiParent = Me
        ProfitAndLossAccount.Show()
        ProfitAndLossAccount.Location = New Point(0, 0)
        ProfitAndLossAccount.WindowState = FormWindowState.Normal
    End Sub

    Private Sub BalanceSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceSheetToolStripMenuItem.Click
        BalanceSheetOld.MdiParent = Me
        BalanceSheetOld.Show()
        BalanceSheetOld.Location = New Point(0, 0)
        BalanceSheetOld.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ManufacturedStockReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManufacturedStockReportToolStripMenuItem.Click
        ManufacturedStockReport.MdiParent = Me
        ManufacturedStockReport.Show()
        ManufacturedStockReport.Location = New Point(0, 0)
        ManufacturedStockReport.WindowState = FormWindowState.Normal
    End Sub

    Private Sub CollectionReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollectionReportToolStripMenuItem.Click
        balancesearch.MdiParent = Me
        balancesearch.Show()
        balancesearch.Location = New Point(0, 0)
        balancesearch.WindowState = FormWindowState.Normal
    End Sub

    Private Sub DcReturnLstToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DcReturnLstToolStripMenuItem.Click
        DcreturnList.MdiParent = Me
        DcreturnList.Show()
        DcreturnList.Location = New Point(0, 0)
        DcreturnList.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' This handler and the next three never reset WindowState, so a form that was minimised stays
    ''' that way when reopened.
    ''' </summary>
    Private Sub OnlineRegisterationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineRegisterationToolStripMenuItem.Click
        companyregistrationmaster.MdiParent = Me
        companyregistrationmaster.Show()
        companyregistrationmaster.Location = New Point(0, 0)
    End Sub

    Private Sub CompanyMasterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyMasterToolStripMenuItem1.Click
        technocompanyregisteration.MdiParent = Me
        technocompanyregisteration.Show()
        technocompanyregisteration.Location = New Point(0, 0)
    End Sub


    Private Sub CompanySettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanySettingsToolStripMenuItem.Click
        ' Show runs before MdiParent is set, so on first opening the form's Load event runs while
        ' it is still a top-level window.
        CompanySettings.Show()
        CompanySettings.MdiParent = Me
        CompanySettings.Location = New Point(0, 0)
    End Sub


    Private Sub FinancialYearSettiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinancialYearSettiToolStripMenuItem.Click
        Financialyear_settings.MdiParent = Me
        Financialyear_settings.Show()
        Financialyear_settings.Location = New Point(0, 0)
    End Sub


    Private Sub AlterDbTablesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlterDbTablesToolStripMenuItem.Click
        AlterTable.Show()
        AlterTable.MdiParent = Me
        AlterTable.Location = New Point(0, 0)
    End Sub

    Private Sub TransferDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferDataToolStripMenuItem.Click
        ' This form gets no MdiParent or position, so it appears as a separate top-level window.
        CompanySettingsInNewFinancialYear.Show()

    End Sub

    Private Sub CustomerWithoutAmcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerWithoutAmcToolStripMenuItem.Click
        customewithoutAmcAndWarrenty.MdiParent = Me
        customewithoutAmcAndWarrenty.Show()
        customewithoutAmcAndWarrenty.Location = New Point(0, 0)
        customewithoutAmcAndWarrenty.WindowState = FormWindowState.Normal
    End Sub

    Private Sub DealerRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DealerRegisterToolStripMenuItem.Click
        Dealer_Register.Show()
        Dealer_Register.MdiParent = Me
        Dealer_Register.Location = New Point(0, 0)
        Dealer_Register.WindowState = FormWindowState.Normal
    End Sub

    Private Sub RepairRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepairRegisterToolStripMenuItem.Click
        Repair_Register.Show()
        Repair_Register.MdiParent = Me
        Repair_Register.Location = New Point(0, 0)
        Repair_Register.WindowState = FormWindowState.Normal
    End Sub

    Private Sub BankBalanceReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankBalanceReportToolStripMenuItem.Click

        bankbalreport.MdiParent = Me
        bankbalreport.Show()
        bankbalreport.Location = New Point(0, 0)
        bankbalreport.WindowState = FormWindowState.Normal
    End Sub

    Private Sub BankPassedChequeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankPassedChequeToolStripMenuItem.Click

        bankpassedcheque.Show()
        bankpassedcheque.MdiParent = Me
        bankpassedcheque.Location = New Point(0, 0)
        bankpassedcheque.WindowState = FormWindowState.Normal

    End Sub

    Private Sub BankCancelledReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankCancelledReportToolStripMenuItem.Click

        bankcancelledcheque.Show()
        bankcancelledcheque.MdiParent = Me
        bankcancelledcheque.Location = New Point(0, 0)
        bankcancelledcheque.WindowState = FormWindowState.Normal
    End Sub

    Private Sub DepositReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepositReportToolStripMenuItem.Click

        DepositReport.MdiParent = Me
        DepositReport.Show()
        DepositReport.Location = New Point(0, 0)
        DepositReport.WindowState = FormWindowState.Normal
    End Sub

    Private Sub RemovedCustomerListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemovedCustomerListToolStripMenuItem.Click
        stamping_removelist.MdiParent = Me
        stamping_removelist.Show()
        stamping_removelist.Location = New Point(0, 0)
        stamping_removelist.WindowState = FormWindowState.Normal
    End Sub

    Private Sub StockTransferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockTransferToolStripMenuItem.Click
        ' The same form handles both transfers and returns: index 0 selects transfer and index 1
        ' selects return. Setting the index before Show puts the mode in place when the form first
        ' loads. If the form is already open, choosing the other menu item switches the mode of
        ' that open window.
        machineStockTransfer.cboType.SelectedIndex = 0
        machineStockTransfer.MdiParent = Me
        machineStockTransfer.Show()
        machineStockTransfer.Location = New Point(0, 0)
        machineStockTransfer.WindowState = FormWindowState.Normal

    End Sub

    Private Sub StockReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockReturnToolStripMenuItem.Click
        machineStockTransfer.cboType.SelectedIndex = 1
        machineStockTransfer.MdiParent = Me
        machineStockTransfer.Show()
        machineStockTransfer.Location = New Point(0, 0)
        machineStockTransfer.WindowState = FormWindowState.Normal
    End Sub

    Private Sub StockTransferReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockTransferReportToolStripMenuItem.Click
        MachineStockTransferReport.MdiParent = Me
        MachineStockTransferReport.Show()
        MachineStockTransferReport.Location = New Point(0, 0)
        MachineStockTransferReport.WindowState = FormWindowState.Normal

    End Sub

    Private Sub StockReturnListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockReturnListToolStripMenuItem.Click
        MachineStockReturnReport.MdiParent = Me
        MachineStockReturnReport.Show()
        MachineStockReturnReport.Location = New Point(0, 0)
        MachineStockReturnReport.WindowState = FormWindowState.Normal
    End Sub

    Private Sub CreateUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        usercreation.MdiParent = Me
        usercreation.Show()
        usercreation.Location = New Point(0, 0)
    End Sub

    Private Sub ManufacturerRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManufacturerRegisterToolStripMenuItem.Click
        manufacturer_Register.MdiParent = Me
        manufacturer_Register.Show()
        manufacturer_Register.Location = New Point(0, 0)
        manufacturer_Register.WindowState = FormWindowState.Normal
    End Sub


    Private Sub LedgerCreationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedgerCreationToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Creditor and Debtor share one sundrydetails instance. Trn_Type picks Pmt_Creditor or
    ''' Rct_Debtor, and the caption reads Expense Account or Income Account. The type combo and its
    ''' label are hidden and disabled so the user cannot change the type. Only the debtor print
    ''' button is enabled in both modes.
    ''' </summary>
    Private Sub CreditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreditorToolStripMenuItem.Click
        ' Only the creditor path also writes the type into cboCD's text; the debtor path sets
        ' Trn_Type alone.
        sundrydetails.cboCD.Text = "Pmt_Creditor"
        sundrydetails.Trn_Type = "Pmt_Creditor"
        sundrydetails.Label8.Visible = False
        sundrydetails.cboCD.Visible = False
        sundrydetails.Show()
        sundrydetails.MdiParent = Me
        sundrydetails.cboCD.Enabled = False
        sundrydetails.btnprintdebitors.Enabled = True
        sundrydetails.btnprintcreditors.Enabled = False
        sundrydetails.Location = New Point(0, 0)
        sundrydetails.WindowState = FormWindowState.Normal
        ' The caption is assigned last, after Show, so it replaces any title the form gives itself
        ' while loading.
        sundrydetails.Text = "Expense Account"
    End Sub

    Private Sub DebtorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DebtorToolStripMenuItem.Click
        sundrydetails.Trn_Type = "Rct_Debtor"
        sundrydetails.Label8.Visible = False
        sundrydetails.cboCD.Visible = False
        sundrydetails.Show()
        sundrydetails.MdiParent = Me
        sundrydetails.cboCD.Enabled = False
        sundrydetails.btnprintdebitors.Enabled = True
        sundrydetails.btnprintcreditors.Enabled = False
        sundrydetails.Location = New Point(0, 0)
        sundrydetails.WindowState = FormWindowState.Normal
        sundrydetails.Text = "Income Account"
    End Sub

    Private Sub PaymentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentToolStripMenuItem.Click
        ' MenuIsEnableInMaster1 is asked about two menu names for the current User_ID. Because Or
        ' is used instead of OrElse, both checks always run. If either grants access,
        ' purchaseaccountsOld opens with its Superstockist caption relabelled Ledger; otherwise
        ' purchaseaccounts opens. In both cases Trn_Type Pmt_Creditor is set before Show and the
        ' Payment heading after it.
        If ContolPanel.MenuIsEnableInMaster1(User_ID, "PurchaseToolStripMenuItem") Or ContolPanel.MenuIsEnableInMaster1(User_ID, "ToolStripMenuItem1") Then
            purchaseaccountsOld.Trn_Type = "Pmt_Creditor"
            purchaseaccountsOld.Superstockist.Text = "Ledger"
            purchaseaccountsOld.Show()
            purchaseaccountsOld.Label1.Text = "Payment"
            purchaseaccountsOld.MdiParent = Me
            purchaseaccountsOld.Location = New Point(0, 0)
            purchaseaccountsOld.WindowState = FormWindowState.Normal
        Else
            purchaseaccounts.Trn_Type = "Pmt_Creditor"
            purchaseaccounts.Show()
            purchaseaccounts.Label1.Text = "Payment"
            purchaseaccounts.MdiParent = Me
            purchaseaccounts.Location = New Point(0, 0)
            purchaseaccounts.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub ReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiptToolStripMenuItem.Click
        ' Uses the same two permission checks as the payment handler but opens the sales forms,
        ' with Trn_Type Rct_Debitor and the heading Receipt.
        If ContolPanel.MenuIsEnableInMaster1(User_ID, "PurchaseToolStripMenuItem") Or ContolPanel.MenuIsEnableInMaster1(User_ID, "ToolStripMenuItem1") Then
            salesaccountsOld.Trn_Type = "Rct_Debitor"
            salesaccountsOld.Superstockist.Text = "Ledger"
            salesaccountsOld.Label1.Text = "Receipt"
            salesaccountsOld.Show()
            salesaccountsOld.MdiParent = Me
            salesaccountsOld.Location = New Point(0, 0)
            salesaccountsOld.WindowState = FormWindowState.Normal
        Else
            salesaccounts.Trn_Type = "Rct_Debitor"
            salesaccounts.Label1.Text = "Receipt"
            salesaccounts.Show()
            salesaccounts.MdiParent = Me
            salesaccounts.Location = New Point(0, 0)
            salesaccounts.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub PaymentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentsToolStripMenuItem.Click
        ' Both cheque menu items open the one chequedetails instance with status 1. lblstatus then
        ' holds 2 for payments and 3 for receipts; the integers become label text. Both values are
        ' assigned after Show, so on first opening the form's Load runs before they are set.
        chequedetails.Show()
        chequedetails.MdiParent = Me
        chequedetails.Location = New Point(0, 0)
        chequedetails.WindowState = FormWindowState.Normal
        chequedetails.status = 1
        chequedetails.lblstatus.Text = 2
    End Sub

    Private Sub ReceiptsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiptsToolStripMenuItem.Click
        chequedetails.Show()
        chequedetails.MdiParent = Me
        chequedetails.Location = New Point(0, 0)
        chequedetails.WindowState = FormWindowState.Normal
        chequedetails.status = 1
        chequedetails.lblstatus.Text = 3
    End Sub

    ''' <summary>
    ''' The quotation lists every model of the machine master, one of each at its selling price.
    ''' </summary>
    Private Sub QuatationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuatationToolStripMenuItem.Click
        ' Each text pair is joined with a space using +. Under SQL Server's default setting, a
        ' NULL on either side makes the joined column NULL. qty is the constant 1 on every row,
        ' price comes from sprice, and only rows with status 0 are read.
        Dim da As New SqlDataAdapter("select company as manufacturer,model,capacity+' '+capacitymeasure as capacity,minvalue+' '+minunit as minvalue,maxvalue+' '+maxunit as maxvalue," &
                                     "sensitivity+' '+sensmeasure as Sensitivity,1 as qty,sprice as price from mechine_details where status=0", con1)
        ' A new DataTable is assigned before Fill because Fill adds rows to whatever table it is
        ' given. Reusing the previous table would append this quotation's rows to the last one's.
        PrintPriview.dtquat = New DataTable
        da.Fill(PrintPriview.dtquat)
        ' lblprint and dtquat are both set before Show, so the preview has them in place when it
        ' loads.
        PrintPriview.lblprint.Text = 8
        PrintPriview.MdiParent = Me
        PrintPriview.Show()
    End Sub

    Private Sub PurchaseTaxSearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseTaxSearchToolStripMenuItem.Click
        ' A non-empty status opens the GST bill tax report for purchases. An empty status falls
        ' back to Machine_Purch_Tax, with TrnTyp PUR and the caption Purchase Tax.
        GST = com.load_GST_Status()
        If GST <> "" Then
            ' Closing any open copy first means Trn_Type PUR, set below, goes to a form that is
            ' about to load instead of to an already displayed report.
            gstBilltaxrepo.Close()
            gstBilltaxrepo.MdiParent = Me
            gstBilltaxrepo.Trn_Type = "PUR"
            gstBilltaxrepo.Show()
            ' This report is placed 25 pixels down instead of at the top edge like the other
            ' forms.
            gstBilltaxrepo.Location = New Point(0, 25)
            gstBilltaxrepo.WindowState = FormWindowState.Normal
        Else
            Machine_Purch_Tax.MdiParent = Me
            Machine_Purch_Tax.TrnTyp = "PUR"
            Machine_Purch_Tax.Show()
            Machine_Purch_Tax.Text = "Purchase Tax"
            Machine_Purch_Tax.Location = New Point(0, 0)
            Machine_Purch_Tax.WindowState = FormWindowState.Normal
        End If
    End Sub

    ''' <summary>
    ''' Returns "Based On GST" only when gst_status on the first Companymaster row for the current
    ''' company is "YES". It returns an empty string when no row matches, the value is NULL or
    ''' empty, or it holds anything else; for example, a status of "NO" yields "". The result builds
    ''' up in the function's implicit return variable, which starts as "".
    ''' </summary>
    Function load_GST_Status() As String
        Dim da As New SqlClient.SqlDataAdapter("select gst_status from Companymaster where company=@company", con.dupcon())
        ' The company name goes in as a varchar(450) parameter instead of being concatenated into
        ' the SQL text.
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 450).Value = com.fetch_company
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Close()
        End If
        Dim dt As New DataTable
        da.Fill(dt)
        load_GST_Status = ""
        ' The checks run in order: first that a row exists, then that its value is not DBNull. So
        ' Item(0) is never read from an empty table or compared while NULL. When several rows
        ' match, only the first is looked at.
        If dt.Rows.Count > 0 Then
            If IsDBNull(dt.Rows(0).Item(0)) = False Then
                If dt.Rows(0).Item(0) <> "" Or dt.Rows(0).Item(0) <> vbNullString Then
                    If dt.Rows(0).Item(0) = "YES" Then
                        load_GST_Status = "Based On GST"
                    End If
                End If
            End If
        End If
        con.dupcon.Close()
        Return load_GST_Status
    End Function


End Class
