Partial Public Class master1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineRegisterationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyMasterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanySettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinancialYearSettiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlterDbTablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivatePackageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LmoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MachineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StaffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpeningStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OldCustomerEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MachineWiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerWiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportExelDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashInHandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankCreationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SundryCreditorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseListToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChequeDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManufacturingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManufacturedStockEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseTaxSearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReorderlistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OvStampingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampedStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockTransferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddNewCustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampingRequestToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RequestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RvStampingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManufactureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DealerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RequestReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OvStampingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupStampingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampingReportToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampingDueListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemovedCustomerListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalancePaymentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DcQueueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DcAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChequeDetailsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewAmcCustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModifyCustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmcToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmcEntryRenewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DueListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitingEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComplaintsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AssignWorkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComplaintRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceDetailsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WarrentyCustomersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerWithoutAmcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceipEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaymentEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepositToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChequeDetailsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LedgerCreationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebtorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoucherEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaymentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChequeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaymentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceiptsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuatationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncomeExpenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WorkReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AMCVisitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampingReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomersListToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MachineHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankTransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankBalanceReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepositReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankCancelledReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankPassedChequeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashBalanceReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DealerReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DealerRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RepairRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManufacturerRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceiptReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaymentReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseReturnListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReturnListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManufacturedStockReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollectionReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DcReturnLstToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockTransferReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockReturnListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockByPurchaseReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrialBalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProfitAndLossAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TradingAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateUserToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoginToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.MasterToolStripMenuItem, Me.PurchaseToolStripMenuItem, Me.StockToolStripMenuItem, Me.StampingToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolStripMenuItem7, Me.TransactionToolStripMenuItem, Me.ReportsToolStripMenuItem, Me.AccountsToolStripMenuItem1, Me.UserStatusToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(1024, 29)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnlineRegisterationToolStripMenuItem, Me.CompanyMasterToolStripMenuItem1, Me.CompanySettingsToolStripMenuItem, Me.FinancialYearSettiToolStripMenuItem, Me.AlterDbTablesToolStripMenuItem, Me.TransferDataToolStripMenuItem, Me.ActivatePackageToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(69, 23)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'OnlineRegisterationToolStripMenuItem
        '
        Me.OnlineRegisterationToolStripMenuItem.Name = "OnlineRegisterationToolStripMenuItem"
        Me.OnlineRegisterationToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.OnlineRegisterationToolStripMenuItem.Text = "Online Registration"
        '
        'CompanyMasterToolStripMenuItem1
        '
        Me.CompanyMasterToolStripMenuItem1.Name = "CompanyMasterToolStripMenuItem1"
        Me.CompanyMasterToolStripMenuItem1.Size = New System.Drawing.Size(219, 22)
        Me.CompanyMasterToolStripMenuItem1.Text = "Company master"
        '
        'CompanySettingsToolStripMenuItem
        '
        Me.CompanySettingsToolStripMenuItem.Name = "CompanySettingsToolStripMenuItem"
        Me.CompanySettingsToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.CompanySettingsToolStripMenuItem.Text = "company Settings"
        '
        'FinancialYearSettiToolStripMenuItem
        '
        Me.FinancialYearSettiToolStripMenuItem.Name = "FinancialYearSettiToolStripMenuItem"
        Me.FinancialYearSettiToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.FinancialYearSettiToolStripMenuItem.Text = "Financial Year Settings"
        '
        'AlterDbTablesToolStripMenuItem
        '
        Me.AlterDbTablesToolStripMenuItem.Name = "AlterDbTablesToolStripMenuItem"
        Me.AlterDbTablesToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.AlterDbTablesToolStripMenuItem.Text = "Alter Db Tables"
        '
        'TransferDataToolStripMenuItem
        '
        Me.TransferDataToolStripMenuItem.Name = "TransferDataToolStripMenuItem"
        Me.TransferDataToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.TransferDataToolStripMenuItem.Text = "Transfer Data"
        '
        'ActivatePackageToolStripMenuItem
        '
        Me.ActivatePackageToolStripMenuItem.Name = "ActivatePackageToolStripMenuItem"
        Me.ActivatePackageToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ActivatePackageToolStripMenuItem.Text = "Activate Package"
        '
        'MasterToolStripMenuItem
        '
        Me.MasterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LmoToolStripMenuItem, Me.MachineToolStripMenuItem, Me.StaffToolStripMenuItem, Me.OpeningStockToolStripMenuItem, Me.ToolStripMenuItem6, Me.OldCustomerEntryToolStripMenuItem, Me.ImportExelDataToolStripMenuItem, Me.CashInHandToolStripMenuItem, Me.BankCreationToolStripMenuItem, Me.ProductMasterToolStripMenuItem})
        Me.MasterToolStripMenuItem.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MasterToolStripMenuItem.Name = "MasterToolStripMenuItem"
        Me.MasterToolStripMenuItem.Size = New System.Drawing.Size(69, 23)
        Me.MasterToolStripMenuItem.Text = "Master"
        '
        'LmoToolStripMenuItem
        '
        Me.LmoToolStripMenuItem.Name = "LmoToolStripMenuItem"
        Me.LmoToolStripMenuItem.Size = New System.Drawing.Size(218, 24)
        Me.LmoToolStripMenuItem.Text = "Lmo"
        '
        'MachineToolStripMenuItem
        '
        Me.MachineToolStripMenuItem.Name = "MachineToolStripMenuItem"
        Me.MachineToolStripMenuItem.Size = New System.Drawing.Size(218, 24)
        Me.MachineToolStripMenuItem.Text = "Machine"
        '
        'StaffToolStripMenuItem
        '
        Me.StaffToolStripMenuItem.Name = "StaffToolStripMenuItem"
        Me.StaffToolStripMenuItem.Size = New System.Drawing.Size(218, 24)
        Me.StaffToolStripMenuItem.Text = "Staff"
        '
        'OpeningStockToolStripMenuItem
        '
        Me.OpeningStockToolStripMenuItem.Name = "OpeningStockToolStripMenuItem"
        Me.OpeningStockToolStripMenuItem.Size = New System.Drawing.Size(218, 24)
        Me.OpeningStockToolStripMenuItem.Text = "Opening Stock"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(218, 24)
        Me.ToolStripMenuItem6.Text = "PriceList"
        '
        'OldCustomerEntryToolStripMenuItem
        '
        Me.OldCustomerEntryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MachineWiseToolStripMenuItem, Me.CustomerWiseToolStripMenuItem})
        Me.OldCustomerEntryToolStripMenuItem.Name = "OldCustomerEntryToolStripMenuItem"
        Me.OldCustomerEntryToolStripMenuItem.Size = New System.Drawing.Size(218, 24)
        Me.OldCustomerEntryToolStripMenuItem.Text = "Old Customer Entry"
        '
        'MachineWiseToolStripMenuItem
        '
        Me.MachineWiseToolStripMenuItem.Name = "MachineWiseToolStripMenuItem"
        Me.MachineWiseToolStripMenuItem.Size = New System.Drawing.Size(184, 24)
        Me.MachineWiseToolStripMenuItem.Text = "Machine wise"
        '
        'CustomerWiseToolStripMenuItem
        '
        Me.CustomerWiseToolStripMenuItem.Name = "CustomerWiseToolStripMenuItem"
        Me.CustomerWiseToolStripMenuItem.Size = New System.Drawing.Size(184, 24)
        Me.CustomerWiseToolStripMenuItem.Text = "Customer wise"
        '
        'ImportExelDataToolStripMenuItem
        '
        Me.ImportExelDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportDetailsToolStripMenuItem, Me.SToolStripMenuItem})
        Me.ImportExelDataToolStripMenuItem.Name = "ImportExelDataToolStripMenuItem"
        Me.ImportExelDataToolStripMenuItem.Size = New System.Drawing.Size(218, 24)
        Me.ImportExelDataToolStripMenuItem.Text = "Import ExelData"
        '
        'ImportDetailsToolStripMenuItem
        '
        Me.ImportDetailsToolStripMenuItem.Name = "ImportDetailsToolStripMenuItem"
        Me.ImportDetailsToolStripMenuItem.Size = New System.Drawing.Size(188, 24)
        Me.ImportDetailsToolStripMenuItem.Text = "Import Details"
        '
        'SToolStripMenuItem
        '
        Me.SToolStripMenuItem.Name = "SToolStripMenuItem"
        Me.SToolStripMenuItem.Size = New System.Drawing.Size(188, 24)
        Me.SToolStripMenuItem.Text = "Stamping Entry"
        '
        'CashInHandToolStripMenuItem
        '
        Me.CashInHandToolStripMenuItem.Name = "CashInHandToolStripMenuItem"
        Me.CashInHandToolStripMenuItem.Size = New System.Drawing.Size(218, 24)
        Me.CashInHandToolStripMenuItem.Text = "Cash in hand"
        '
        'BankCreationToolStripMenuItem
        '
        Me.BankCreationToolStripMenuItem.Name = "BankCreationToolStripMenuItem"
        Me.BankCreationToolStripMenuItem.Size = New System.Drawing.Size(218, 24)
        Me.BankCreationToolStripMenuItem.Text = "Bank Creation"
        '
        'ProductMasterToolStripMenuItem
        '
        Me.ProductMasterToolStripMenuItem.Name = "ProductMasterToolStripMenuItem"
        Me.ProductMasterToolStripMenuItem.Size = New System.Drawing.Size(218, 24)
        Me.ProductMasterToolStripMenuItem.Text = "Product Master"
        '
        'PurchaseToolStripMenuItem
        '
        Me.PurchaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntryToolStripMenuItem, Me.AccountsToolStripMenuItem, Me.SundryCreditorsToolStripMenuItem, Me.PurchaseReturnToolStripMenuItem, Me.PurchaseListToolStripMenuItem1, Me.ChequeDetailsToolStripMenuItem, Me.ManufacturingToolStripMenuItem, Me.ManufacturedStockEntryToolStripMenuItem, Me.PurchaseTaxSearchToolStripMenuItem})
        Me.PurchaseToolStripMenuItem.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PurchaseToolStripMenuItem.Name = "PurchaseToolStripMenuItem"
        Me.PurchaseToolStripMenuItem.Size = New System.Drawing.Size(85, 23)
        Me.PurchaseToolStripMenuItem.Text = "Purchase"
        '
        'EntryToolStripMenuItem
        '
        Me.EntryToolStripMenuItem.Name = "EntryToolStripMenuItem"
        Me.EntryToolStripMenuItem.Size = New System.Drawing.Size(225, 24)
        Me.EntryToolStripMenuItem.Text = "Entry"
        '
        'AccountsToolStripMenuItem
        '
        Me.AccountsToolStripMenuItem.Name = "AccountsToolStripMenuItem"
        Me.AccountsToolStripMenuItem.Size = New System.Drawing.Size(225, 24)
        Me.AccountsToolStripMenuItem.Text = "Accounts"
        '
        'SundryCreditorsToolStripMenuItem
        '
        Me.SundryCreditorsToolStripMenuItem.Name = "SundryCreditorsToolStripMenuItem"
        Me.SundryCreditorsToolStripMenuItem.Size = New System.Drawing.Size(225, 24)
        Me.SundryCreditorsToolStripMenuItem.Text = "Sundry Creditors"
        '
        'PurchaseReturnToolStripMenuItem
        '
        Me.PurchaseReturnToolStripMenuItem.Name = "PurchaseReturnToolStripMenuItem"
        Me.PurchaseReturnToolStripMenuItem.Size = New System.Drawing.Size(225, 24)
        Me.PurchaseReturnToolStripMenuItem.Text = "Purchase Return"
        '
        'PurchaseListToolStripMenuItem1
        '
        Me.PurchaseListToolStripMenuItem1.Name = "PurchaseListToolStripMenuItem1"
        Me.PurchaseListToolStripMenuItem1.Size = New System.Drawing.Size(225, 24)
        Me.PurchaseListToolStripMenuItem1.Text = "Purchase Search"
        '
        'ChequeDetailsToolStripMenuItem
        '
        Me.ChequeDetailsToolStripMenuItem.Name = "ChequeDetailsToolStripMenuItem"
        Me.ChequeDetailsToolStripMenuItem.Size = New System.Drawing.Size(225, 24)
        Me.ChequeDetailsToolStripMenuItem.Text = "Cheque Details"
        '
        'ManufacturingToolStripMenuItem
        '
        Me.ManufacturingToolStripMenuItem.Name = "ManufacturingToolStripMenuItem"
        Me.ManufacturingToolStripMenuItem.Size = New System.Drawing.Size(225, 24)
        Me.ManufacturingToolStripMenuItem.Text = "Production Entry"
        '
        'ManufacturedStockEntryToolStripMenuItem
        '
        Me.ManufacturedStockEntryToolStripMenuItem.Name = "ManufacturedStockEntryToolStripMenuItem"
        Me.ManufacturedStockEntryToolStripMenuItem.Size = New System.Drawing.Size(225, 24)
        Me.ManufacturedStockEntryToolStripMenuItem.Text = "Finished Stock Entry"
        '
        'PurchaseTaxSearchToolStripMenuItem
        '
        Me.PurchaseTaxSearchToolStripMenuItem.Name = "PurchaseTaxSearchToolStripMenuItem"
        Me.PurchaseTaxSearchToolStripMenuItem.Size = New System.Drawing.Size(225, 24)
        Me.PurchaseTaxSearchToolStripMenuItem.Text = "Purchase Tax Search"
        '
        'StockToolStripMenuItem
        '
        Me.StockToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReportToolStripMenuItem, Me.ReorderlistToolStripMenuItem, Me.OvStampingToolStripMenuItem, Me.StampedStockToolStripMenuItem, Me.StockTransferToolStripMenuItem, Me.StockReturnToolStripMenuItem})
        Me.StockToolStripMenuItem.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StockToolStripMenuItem.Name = "StockToolStripMenuItem"
        Me.StockToolStripMenuItem.Size = New System.Drawing.Size(58, 23)
        Me.StockToolStripMenuItem.Text = "Stock"
        '
        'ReportToolStripMenuItem
        '
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        Me.ReportToolStripMenuItem.Size = New System.Drawing.Size(201, 24)
        Me.ReportToolStripMenuItem.Text = "Report"
        '
        'ReorderlistToolStripMenuItem
        '
        Me.ReorderlistToolStripMenuItem.Name = "ReorderlistToolStripMenuItem"
        Me.ReorderlistToolStripMenuItem.Size = New System.Drawing.Size(201, 24)
        Me.ReorderlistToolStripMenuItem.Text = "Reorderlist"
        '
        'OvStampingToolStripMenuItem
        '
        Me.OvStampingToolStripMenuItem.Name = "OvStampingToolStripMenuItem"
        Me.OvStampingToolStripMenuItem.Size = New System.Drawing.Size(201, 24)
        Me.OvStampingToolStripMenuItem.Text = "Unstamped Stock"
        '
        'StampedStockToolStripMenuItem
        '
        Me.StampedStockToolStripMenuItem.Name = "StampedStockToolStripMenuItem"
        Me.StampedStockToolStripMenuItem.Size = New System.Drawing.Size(201, 24)
        Me.StampedStockToolStripMenuItem.Text = "Stamped Stock"
        '
        'StockTransferToolStripMenuItem
        '
        Me.StockTransferToolStripMenuItem.Name = "StockTransferToolStripMenuItem"
        Me.StockTransferToolStripMenuItem.Size = New System.Drawing.Size(201, 24)
        Me.StockTransferToolStripMenuItem.Text = "Stock Transfer"
        '
        'StockReturnToolStripMenuItem
        '
        Me.StockReturnToolStripMenuItem.Name = "StockReturnToolStripMenuItem"
        Me.StockReturnToolStripMenuItem.Size = New System.Drawing.Size(201, 24)
        Me.StockReturnToolStripMenuItem.Text = "Stock Return"
        Me.StockReturnToolStripMenuItem.Visible = False
        '
        'StampingToolStripMenuItem
        '
        Me.StampingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewCustomerToolStripMenuItem, Me.StampingRequestToolStripMenuItem1, Me.OvStampingToolStripMenuItem1, Me.StampingDueListToolStripMenuItem, Me.RemovedCustomerListToolStripMenuItem})
        Me.StampingToolStripMenuItem.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampingToolStripMenuItem.Name = "StampingToolStripMenuItem"
        Me.StampingToolStripMenuItem.Size = New System.Drawing.Size(78, 23)
        Me.StampingToolStripMenuItem.Text = "Stamping"
        '
        'AddNewCustomerToolStripMenuItem
        '
        Me.AddNewCustomerToolStripMenuItem.Name = "AddNewCustomerToolStripMenuItem"
        Me.AddNewCustomerToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.AddNewCustomerToolStripMenuItem.Text = "Add New Customer"
        '
        'StampingRequestToolStripMenuItem1
        '
        Me.StampingRequestToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RequestToolStripMenuItem, Me.RequestReportToolStripMenuItem})
        Me.StampingRequestToolStripMenuItem1.Name = "StampingRequestToolStripMenuItem1"
        Me.StampingRequestToolStripMenuItem1.Size = New System.Drawing.Size(227, 22)
        Me.StampingRequestToolStripMenuItem1.Text = "Stamping Request"
        '
        'RequestToolStripMenuItem
        '
        Me.RequestToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RvStampingToolStripMenuItem, Me.ManufactureToolStripMenuItem, Me.DealerToolStripMenuItem})
        Me.RequestToolStripMenuItem.Name = "RequestToolStripMenuItem"
        Me.RequestToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.RequestToolStripMenuItem.Text = "Request"
        '
        'RvStampingToolStripMenuItem
        '
        Me.RvStampingToolStripMenuItem.Name = "RvStampingToolStripMenuItem"
        Me.RvStampingToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.RvStampingToolStripMenuItem.Text = "Rv Stamping"
        '
        'ManufactureToolStripMenuItem
        '
        Me.ManufactureToolStripMenuItem.Name = "ManufactureToolStripMenuItem"
        Me.ManufactureToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ManufactureToolStripMenuItem.Text = "Manufacturer"
        '
        'DealerToolStripMenuItem
        '
        Me.DealerToolStripMenuItem.Name = "DealerToolStripMenuItem"
        Me.DealerToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.DealerToolStripMenuItem.Text = "Dealer"
        '
        'RequestReportToolStripMenuItem
        '
        Me.RequestReportToolStripMenuItem.Name = "RequestReportToolStripMenuItem"
        Me.RequestReportToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.RequestReportToolStripMenuItem.Text = "Request Report"
        '
        'OvStampingToolStripMenuItem1
        '
        Me.OvStampingToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GroupStampingToolStripMenuItem1, Me.StampingReportToolStripMenuItem2})
        Me.OvStampingToolStripMenuItem1.Name = "OvStampingToolStripMenuItem1"
        Me.OvStampingToolStripMenuItem1.Size = New System.Drawing.Size(227, 22)
        Me.OvStampingToolStripMenuItem1.Text = "Stamping Entry"
        '
        'GroupStampingToolStripMenuItem1
        '
        Me.GroupStampingToolStripMenuItem1.Name = "GroupStampingToolStripMenuItem1"
        Me.GroupStampingToolStripMenuItem1.Size = New System.Drawing.Size(183, 22)
        Me.GroupStampingToolStripMenuItem1.Text = "Ov Stamping"
        '
        'StampingReportToolStripMenuItem2
        '
        Me.StampingReportToolStripMenuItem2.Name = "StampingReportToolStripMenuItem2"
        Me.StampingReportToolStripMenuItem2.Size = New System.Drawing.Size(183, 22)
        Me.StampingReportToolStripMenuItem2.Text = "Stamping Report"
        '
        'StampingDueListToolStripMenuItem
        '
        Me.StampingDueListToolStripMenuItem.Name = "StampingDueListToolStripMenuItem"
        Me.StampingDueListToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.StampingDueListToolStripMenuItem.Text = "Stamping Due List"
        '
        'RemovedCustomerListToolStripMenuItem
        '
        Me.RemovedCustomerListToolStripMenuItem.Name = "RemovedCustomerListToolStripMenuItem"
        Me.RemovedCustomerListToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.RemovedCustomerListToolStripMenuItem.Text = "Removed Customer List"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.BalancePaymentToolStripMenuItem, Me.DcQueueToolStripMenuItem, Me.DcAccountsToolStripMenuItem, Me.SalesReturnToolStripMenuItem, Me.SalesListToolStripMenuItem, Me.ChequeDetailsToolStripMenuItem1, Me.SaleToolStripMenuItem})
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(56, 23)
        Me.ToolStripMenuItem1.Text = "Sales"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(223, 24)
        Me.ToolStripMenuItem2.Text = "Entry"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(223, 24)
        Me.ToolStripMenuItem4.Text = "Accounts"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(223, 24)
        Me.ToolStripMenuItem5.Text = "Sundry Debtors"
        '
        'BalancePaymentToolStripMenuItem
        '
        Me.BalancePaymentToolStripMenuItem.Name = "BalancePaymentToolStripMenuItem"
        Me.BalancePaymentToolStripMenuItem.Size = New System.Drawing.Size(223, 24)
        Me.BalancePaymentToolStripMenuItem.Text = "Installment Payment"
        Me.BalancePaymentToolStripMenuItem.Visible = False
        '
        'DcQueueToolStripMenuItem
        '
        Me.DcQueueToolStripMenuItem.Name = "DcQueueToolStripMenuItem"
        Me.DcQueueToolStripMenuItem.Size = New System.Drawing.Size(223, 24)
        Me.DcQueueToolStripMenuItem.Text = "Dc Queue"
        '
        'DcAccountsToolStripMenuItem
        '
        Me.DcAccountsToolStripMenuItem.Name = "DcAccountsToolStripMenuItem"
        Me.DcAccountsToolStripMenuItem.Size = New System.Drawing.Size(223, 24)
        Me.DcAccountsToolStripMenuItem.Text = "Dc Accounts"
        '
        'SalesReturnToolStripMenuItem
        '
        Me.SalesReturnToolStripMenuItem.Name = "SalesReturnToolStripMenuItem"
        Me.SalesReturnToolStripMenuItem.Size = New System.Drawing.Size(223, 24)
        Me.SalesReturnToolStripMenuItem.Text = "Sales Return"
        '
        'SalesListToolStripMenuItem
        '
        Me.SalesListToolStripMenuItem.Name = "SalesListToolStripMenuItem"
        Me.SalesListToolStripMenuItem.Size = New System.Drawing.Size(223, 24)
        Me.SalesListToolStripMenuItem.Text = "Sales Search"
        '
        'ChequeDetailsToolStripMenuItem1
        '
        Me.ChequeDetailsToolStripMenuItem1.Name = "ChequeDetailsToolStripMenuItem1"
        Me.ChequeDetailsToolStripMenuItem1.Size = New System.Drawing.Size(223, 24)
        Me.ChequeDetailsToolStripMenuItem1.Text = "Cheque Details"
        '
        'SaleToolStripMenuItem
        '
        Me.SaleToolStripMenuItem.Name = "SaleToolStripMenuItem"
        Me.SaleToolStripMenuItem.Size = New System.Drawing.Size(223, 24)
        Me.SaleToolStripMenuItem.Text = "Sales Tax Search"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewAmcCustomerToolStripMenuItem, Me.ModifyCustomerToolStripMenuItem, Me.AmcToolStripMenuItem1, Me.ComplaintsToolStripMenuItem1, Me.WarrentyCustomersToolStripMenuItem, Me.CustomerWithoutAmcToolStripMenuItem})
        Me.ToolStripMenuItem7.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(72, 23)
        Me.ToolStripMenuItem7.Text = "Services"
        '
        'NewAmcCustomerToolStripMenuItem
        '
        Me.NewAmcCustomerToolStripMenuItem.Name = "NewAmcCustomerToolStripMenuItem"
        Me.NewAmcCustomerToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.NewAmcCustomerToolStripMenuItem.Text = "Add New Customer"
        '
        'ModifyCustomerToolStripMenuItem
        '
        Me.ModifyCustomerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AmcToolStripMenuItem, Me.ServiceToolStripMenuItem1})
        Me.ModifyCustomerToolStripMenuItem.Name = "ModifyCustomerToolStripMenuItem"
        Me.ModifyCustomerToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ModifyCustomerToolStripMenuItem.Text = "Add Stamping Details"
        '
        'AmcToolStripMenuItem
        '
        Me.AmcToolStripMenuItem.Name = "AmcToolStripMenuItem"
        Me.AmcToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.AmcToolStripMenuItem.Text = "Amc"
        '
        'ServiceToolStripMenuItem1
        '
        Me.ServiceToolStripMenuItem1.Name = "ServiceToolStripMenuItem1"
        Me.ServiceToolStripMenuItem1.Size = New System.Drawing.Size(125, 22)
        Me.ServiceToolStripMenuItem1.Text = "Service"
        '
        'AmcToolStripMenuItem1
        '
        Me.AmcToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AmcEntryRenewToolStripMenuItem, Me.CustomerListToolStripMenuItem, Me.DueListToolStripMenuItem, Me.VisitingEntryToolStripMenuItem})
        Me.AmcToolStripMenuItem1.Name = "AmcToolStripMenuItem1"
        Me.AmcToolStripMenuItem1.Size = New System.Drawing.Size(223, 22)
        Me.AmcToolStripMenuItem1.Text = "Amc"
        '
        'AmcEntryRenewToolStripMenuItem
        '
        Me.AmcEntryRenewToolStripMenuItem.Name = "AmcEntryRenewToolStripMenuItem"
        Me.AmcEntryRenewToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AmcEntryRenewToolStripMenuItem.Text = "Amc Entry/Renew"
        '
        'CustomerListToolStripMenuItem
        '
        Me.CustomerListToolStripMenuItem.Name = "CustomerListToolStripMenuItem"
        Me.CustomerListToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.CustomerListToolStripMenuItem.Text = "Customer List"
        '
        'DueListToolStripMenuItem
        '
        Me.DueListToolStripMenuItem.Name = "DueListToolStripMenuItem"
        Me.DueListToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.DueListToolStripMenuItem.Text = "Due List"
        '
        'VisitingEntryToolStripMenuItem
        '
        Me.VisitingEntryToolStripMenuItem.Name = "VisitingEntryToolStripMenuItem"
        Me.VisitingEntryToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.VisitingEntryToolStripMenuItem.Text = "Visiting Entry"
        '
        'ComplaintsToolStripMenuItem1
        '
        Me.ComplaintsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegistrationToolStripMenuItem1, Me.AssignWorkToolStripMenuItem, Me.ComplaintRegisterToolStripMenuItem, Me.ServiceDetailsToolStripMenuItem1})
        Me.ComplaintsToolStripMenuItem1.Name = "ComplaintsToolStripMenuItem1"
        Me.ComplaintsToolStripMenuItem1.Size = New System.Drawing.Size(223, 22)
        Me.ComplaintsToolStripMenuItem1.Text = "Complaints"
        '
        'RegistrationToolStripMenuItem1
        '
        Me.RegistrationToolStripMenuItem1.Name = "RegistrationToolStripMenuItem1"
        Me.RegistrationToolStripMenuItem1.Size = New System.Drawing.Size(197, 22)
        Me.RegistrationToolStripMenuItem1.Text = "Registration"
        '
        'AssignWorkToolStripMenuItem
        '
        Me.AssignWorkToolStripMenuItem.Name = "AssignWorkToolStripMenuItem"
        Me.AssignWorkToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.AssignWorkToolStripMenuItem.Text = "Assign Work"
        '
        'ComplaintRegisterToolStripMenuItem
        '
        Me.ComplaintRegisterToolStripMenuItem.Name = "ComplaintRegisterToolStripMenuItem"
        Me.ComplaintRegisterToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ComplaintRegisterToolStripMenuItem.Text = "Complaint Register"
        '
        'ServiceDetailsToolStripMenuItem1
        '
        Me.ServiceDetailsToolStripMenuItem1.Name = "ServiceDetailsToolStripMenuItem1"
        Me.ServiceDetailsToolStripMenuItem1.Size = New System.Drawing.Size(197, 22)
        Me.ServiceDetailsToolStripMenuItem1.Text = "Service Entry"
        '
        'WarrentyCustomersToolStripMenuItem
        '
        Me.WarrentyCustomersToolStripMenuItem.Name = "WarrentyCustomersToolStripMenuItem"
        Me.WarrentyCustomersToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.WarrentyCustomersToolStripMenuItem.Text = "Warranty Customers"
        '
        'CustomerWithoutAmcToolStripMenuItem
        '
        Me.CustomerWithoutAmcToolStripMenuItem.Name = "CustomerWithoutAmcToolStripMenuItem"
        Me.CustomerWithoutAmcToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.CustomerWithoutAmcToolStripMenuItem.Text = "Customer without Amc"
        '
        'TransactionToolStripMenuItem
        '
        Me.TransactionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReceipEntryToolStripMenuItem, Me.PaymentEntryToolStripMenuItem, Me.DepositToolStripMenuItem, Me.ChequeDetailsToolStripMenuItem2, Me.LedgerCreationToolStripMenuItem, Me.VoucherEntryToolStripMenuItem, Me.ChequeToolStripMenuItem, Me.QuatationToolStripMenuItem})
        Me.TransactionToolStripMenuItem.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransactionToolStripMenuItem.Name = "TransactionToolStripMenuItem"
        Me.TransactionToolStripMenuItem.Size = New System.Drawing.Size(94, 23)
        Me.TransactionToolStripMenuItem.Text = "Transaction"
        '
        'ReceipEntryToolStripMenuItem
        '
        Me.ReceipEntryToolStripMenuItem.Name = "ReceipEntryToolStripMenuItem"
        Me.ReceipEntryToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.ReceipEntryToolStripMenuItem.Text = "Receipt Entry"
        '
        'PaymentEntryToolStripMenuItem
        '
        Me.PaymentEntryToolStripMenuItem.Name = "PaymentEntryToolStripMenuItem"
        Me.PaymentEntryToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.PaymentEntryToolStripMenuItem.Text = "Payment Entry"
        '
        'DepositToolStripMenuItem
        '
        Me.DepositToolStripMenuItem.Name = "DepositToolStripMenuItem"
        Me.DepositToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.DepositToolStripMenuItem.Text = "Deposit Form"
        '
        'ChequeDetailsToolStripMenuItem2
        '
        Me.ChequeDetailsToolStripMenuItem2.Name = "ChequeDetailsToolStripMenuItem2"
        Me.ChequeDetailsToolStripMenuItem2.Size = New System.Drawing.Size(178, 22)
        Me.ChequeDetailsToolStripMenuItem2.Text = "Cheque Details"
        '
        'LedgerCreationToolStripMenuItem
        '
        Me.LedgerCreationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreditorToolStripMenuItem, Me.DebtorToolStripMenuItem})
        Me.LedgerCreationToolStripMenuItem.Name = "LedgerCreationToolStripMenuItem"
        Me.LedgerCreationToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.LedgerCreationToolStripMenuItem.Text = "Ledger Creation"
        '
        'CreditorToolStripMenuItem
        '
        Me.CreditorToolStripMenuItem.Name = "CreditorToolStripMenuItem"
        Me.CreditorToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.CreditorToolStripMenuItem.Text = "Expense"
        '
        'DebtorToolStripMenuItem
        '
        Me.DebtorToolStripMenuItem.Name = "DebtorToolStripMenuItem"
        Me.DebtorToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.DebtorToolStripMenuItem.Text = "Income"
        '
        'VoucherEntryToolStripMenuItem
        '
        Me.VoucherEntryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PaymentToolStripMenuItem, Me.ReceiptToolStripMenuItem})
        Me.VoucherEntryToolStripMenuItem.Name = "VoucherEntryToolStripMenuItem"
        Me.VoucherEntryToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.VoucherEntryToolStripMenuItem.Text = "Voucher Entry"
        '
        'PaymentToolStripMenuItem
        '
        Me.PaymentToolStripMenuItem.Name = "PaymentToolStripMenuItem"
        Me.PaymentToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.PaymentToolStripMenuItem.Text = "Payment"
        '
        'ReceiptToolStripMenuItem
        '
        Me.ReceiptToolStripMenuItem.Name = "ReceiptToolStripMenuItem"
        Me.ReceiptToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.ReceiptToolStripMenuItem.Text = "Receipt"
        '
        'ChequeToolStripMenuItem
        '
        Me.ChequeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PaymentsToolStripMenuItem, Me.ReceiptsToolStripMenuItem})
        Me.ChequeToolStripMenuItem.Name = "ChequeToolStripMenuItem"
        Me.ChequeToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.ChequeToolStripMenuItem.Text = "Cheque"
        '
        'PaymentsToolStripMenuItem
        '
        Me.PaymentsToolStripMenuItem.Name = "PaymentsToolStripMenuItem"
        Me.PaymentsToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.PaymentsToolStripMenuItem.Text = "Payments"
        '
        'ReceiptsToolStripMenuItem
        '
        Me.ReceiptsToolStripMenuItem.Name = "ReceiptsToolStripMenuItem"
        Me.ReceiptsToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.ReceiptsToolStripMenuItem.Text = "Receipts"
        '
        'QuatationToolStripMenuItem
        '
        Me.QuatationToolStripMenuItem.Name = "QuatationToolStripMenuItem"
        Me.QuatationToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.QuatationToolStripMenuItem.Text = "Quotation"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IncomeExpenseToolStripMenuItem, Me.WorkReportsToolStripMenuItem, Me.CustomersListToolStripMenuItem1, Me.MachineHistoryToolStripMenuItem, Me.BankTransactionToolStripMenuItem, Me.CashBalanceReportToolStripMenuItem, Me.DealerReportToolStripMenuItem, Me.StatusReportToolStripMenuItem, Me.ReceiptReportToolStripMenuItem, Me.PaymentReportToolStripMenuItem, Me.PurchaseReturnListToolStripMenuItem, Me.SalesReturnListToolStripMenuItem, Me.ManufacturedStockReportToolStripMenuItem, Me.CollectionReportToolStripMenuItem, Me.DcReturnLstToolStripMenuItem, Me.StockTransferReportToolStripMenuItem, Me.StockReturnListToolStripMenuItem, Me.StockByPurchaseReportToolStripMenuItem})
        Me.ReportsToolStripMenuItem.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(76, 23)
        Me.ReportsToolStripMenuItem.Text = "Reports"
        '
        'IncomeExpenseToolStripMenuItem
        '
        Me.IncomeExpenseToolStripMenuItem.Name = "IncomeExpenseToolStripMenuItem"
        Me.IncomeExpenseToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.IncomeExpenseToolStripMenuItem.Text = "Income - Expense "
        '
        'WorkReportsToolStripMenuItem
        '
        Me.WorkReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalesToolStripMenuItem, Me.ServiceToolStripMenuItem, Me.AMCVisitToolStripMenuItem, Me.StampingReportToolStripMenuItem})
        Me.WorkReportsToolStripMenuItem.Name = "WorkReportsToolStripMenuItem"
        Me.WorkReportsToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.WorkReportsToolStripMenuItem.Text = "Work Reports"
        '
        'SalesToolStripMenuItem
        '
        Me.SalesToolStripMenuItem.Name = "SalesToolStripMenuItem"
        Me.SalesToolStripMenuItem.Size = New System.Drawing.Size(148, 24)
        Me.SalesToolStripMenuItem.Text = "Sales"
        '
        'ServiceToolStripMenuItem
        '
        Me.ServiceToolStripMenuItem.Name = "ServiceToolStripMenuItem"
        Me.ServiceToolStripMenuItem.Size = New System.Drawing.Size(148, 24)
        Me.ServiceToolStripMenuItem.Text = "Service"
        '
        'AMCVisitToolStripMenuItem
        '
        Me.AMCVisitToolStripMenuItem.Name = "AMCVisitToolStripMenuItem"
        Me.AMCVisitToolStripMenuItem.Size = New System.Drawing.Size(148, 24)
        Me.AMCVisitToolStripMenuItem.Text = "AMC Visit"
        '
        'StampingReportToolStripMenuItem
        '
        Me.StampingReportToolStripMenuItem.Name = "StampingReportToolStripMenuItem"
        Me.StampingReportToolStripMenuItem.Size = New System.Drawing.Size(148, 24)
        Me.StampingReportToolStripMenuItem.Text = "Stamping"
        '
        'CustomersListToolStripMenuItem1
        '
        Me.CustomersListToolStripMenuItem1.Name = "CustomersListToolStripMenuItem1"
        Me.CustomersListToolStripMenuItem1.Size = New System.Drawing.Size(264, 24)
        Me.CustomersListToolStripMenuItem1.Text = "Customers List"
        '
        'MachineHistoryToolStripMenuItem
        '
        Me.MachineHistoryToolStripMenuItem.Name = "MachineHistoryToolStripMenuItem"
        Me.MachineHistoryToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.MachineHistoryToolStripMenuItem.Text = "Machine History"
        '
        'BankTransactionToolStripMenuItem
        '
        Me.BankTransactionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BankBalanceReportToolStripMenuItem, Me.DepositReportToolStripMenuItem, Me.BankCancelledReportToolStripMenuItem, Me.BankPassedChequeToolStripMenuItem})
        Me.BankTransactionToolStripMenuItem.Name = "BankTransactionToolStripMenuItem"
        Me.BankTransactionToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.BankTransactionToolStripMenuItem.Text = "Bank Transactions"
        '
        'BankBalanceReportToolStripMenuItem
        '
        Me.BankBalanceReportToolStripMenuItem.Name = "BankBalanceReportToolStripMenuItem"
        Me.BankBalanceReportToolStripMenuItem.Size = New System.Drawing.Size(243, 24)
        Me.BankBalanceReportToolStripMenuItem.Text = "Bank Balance Report"
        '
        'DepositReportToolStripMenuItem
        '
        Me.DepositReportToolStripMenuItem.Name = "DepositReportToolStripMenuItem"
        Me.DepositReportToolStripMenuItem.Size = New System.Drawing.Size(243, 24)
        Me.DepositReportToolStripMenuItem.Text = "Deposit Report"
        '
        'BankCancelledReportToolStripMenuItem
        '
        Me.BankCancelledReportToolStripMenuItem.Name = "BankCancelledReportToolStripMenuItem"
        Me.BankCancelledReportToolStripMenuItem.Size = New System.Drawing.Size(243, 24)
        Me.BankCancelledReportToolStripMenuItem.Text = "Bank Cancelled Cheque"
        '
        'BankPassedChequeToolStripMenuItem
        '
        Me.BankPassedChequeToolStripMenuItem.Name = "BankPassedChequeToolStripMenuItem"
        Me.BankPassedChequeToolStripMenuItem.Size = New System.Drawing.Size(243, 24)
        Me.BankPassedChequeToolStripMenuItem.Text = "Bank Passed Cheque"
        '
        'CashBalanceReportToolStripMenuItem
        '
        Me.CashBalanceReportToolStripMenuItem.Name = "CashBalanceReportToolStripMenuItem"
        Me.CashBalanceReportToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.CashBalanceReportToolStripMenuItem.Text = "Cash Balance Report"
        '
        'DealerReportToolStripMenuItem
        '
        Me.DealerReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DealerRegisterToolStripMenuItem, Me.RepairRegisterToolStripMenuItem, Me.ManufacturerRegisterToolStripMenuItem})
        Me.DealerReportToolStripMenuItem.Name = "DealerReportToolStripMenuItem"
        Me.DealerReportToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.DealerReportToolStripMenuItem.Text = "Dealer Report"
        '
        'DealerRegisterToolStripMenuItem
        '
        Me.DealerRegisterToolStripMenuItem.Name = "DealerRegisterToolStripMenuItem"
        Me.DealerRegisterToolStripMenuItem.Size = New System.Drawing.Size(240, 24)
        Me.DealerRegisterToolStripMenuItem.Text = "Dealer Register"
        '
        'RepairRegisterToolStripMenuItem
        '
        Me.RepairRegisterToolStripMenuItem.Name = "RepairRegisterToolStripMenuItem"
        Me.RepairRegisterToolStripMenuItem.Size = New System.Drawing.Size(240, 24)
        Me.RepairRegisterToolStripMenuItem.Text = "Repair Register"
        '
        'ManufacturerRegisterToolStripMenuItem
        '
        Me.ManufacturerRegisterToolStripMenuItem.Name = "ManufacturerRegisterToolStripMenuItem"
        Me.ManufacturerRegisterToolStripMenuItem.Size = New System.Drawing.Size(240, 24)
        Me.ManufacturerRegisterToolStripMenuItem.Text = "Manufacturer_Register"
        '
        'StatusReportToolStripMenuItem
        '
        Me.StatusReportToolStripMenuItem.Name = "StatusReportToolStripMenuItem"
        Me.StatusReportToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.StatusReportToolStripMenuItem.Text = "Status Report"
        Me.StatusReportToolStripMenuItem.Visible = False
        '
        'ReceiptReportToolStripMenuItem
        '
        Me.ReceiptReportToolStripMenuItem.Name = "ReceiptReportToolStripMenuItem"
        Me.ReceiptReportToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.ReceiptReportToolStripMenuItem.Text = "Receipt Report"
        '
        'PaymentReportToolStripMenuItem
        '
        Me.PaymentReportToolStripMenuItem.Name = "PaymentReportToolStripMenuItem"
        Me.PaymentReportToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.PaymentReportToolStripMenuItem.Text = "Payment Report"
        '
        'PurchaseReturnListToolStripMenuItem
        '
        Me.PurchaseReturnListToolStripMenuItem.Name = "PurchaseReturnListToolStripMenuItem"
        Me.PurchaseReturnListToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.PurchaseReturnListToolStripMenuItem.Text = "Purchase Return List"
        '
        'SalesReturnListToolStripMenuItem
        '
        Me.SalesReturnListToolStripMenuItem.Name = "SalesReturnListToolStripMenuItem"
        Me.SalesReturnListToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.SalesReturnListToolStripMenuItem.Text = "Sales Return List"
        '
        'ManufacturedStockReportToolStripMenuItem
        '
        Me.ManufacturedStockReportToolStripMenuItem.Name = "ManufacturedStockReportToolStripMenuItem"
        Me.ManufacturedStockReportToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.ManufacturedStockReportToolStripMenuItem.Text = "ManufacturedStockReport"
        '
        'CollectionReportToolStripMenuItem
        '
        Me.CollectionReportToolStripMenuItem.Name = "CollectionReportToolStripMenuItem"
        Me.CollectionReportToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.CollectionReportToolStripMenuItem.Text = "Collection Report"
        '
        'DcReturnLstToolStripMenuItem
        '
        Me.DcReturnLstToolStripMenuItem.Name = "DcReturnLstToolStripMenuItem"
        Me.DcReturnLstToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.DcReturnLstToolStripMenuItem.Text = "Dc Return Lst"
        '
        'StockTransferReportToolStripMenuItem
        '
        Me.StockTransferReportToolStripMenuItem.Name = "StockTransferReportToolStripMenuItem"
        Me.StockTransferReportToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.StockTransferReportToolStripMenuItem.Text = "Stock Transfer Report"
        '
        'StockReturnListToolStripMenuItem
        '
        Me.StockReturnListToolStripMenuItem.Name = "StockReturnListToolStripMenuItem"
        Me.StockReturnListToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.StockReturnListToolStripMenuItem.Text = "Stock ReturnList"
        Me.StockReturnListToolStripMenuItem.Visible = False
        '
        'StockByPurchaseReportToolStripMenuItem
        '
        Me.StockByPurchaseReportToolStripMenuItem.Name = "StockByPurchaseReportToolStripMenuItem"
        Me.StockByPurchaseReportToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.StockByPurchaseReportToolStripMenuItem.Text = "Stock By Purchase Report"
        '
        'AccountsToolStripMenuItem1
        '
        Me.AccountsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrialBalanceToolStripMenuItem, Me.ProfitAndLossAccountsToolStripMenuItem, Me.TradingAccountToolStripMenuItem, Me.BalanceSheetToolStripMenuItem})
        Me.AccountsToolStripMenuItem1.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccountsToolStripMenuItem1.Name = "AccountsToolStripMenuItem1"
        Me.AccountsToolStripMenuItem1.Size = New System.Drawing.Size(78, 23)
        Me.AccountsToolStripMenuItem1.Text = "Accounts"
        '
        'TrialBalanceToolStripMenuItem
        '
        Me.TrialBalanceToolStripMenuItem.Name = "TrialBalanceToolStripMenuItem"
        Me.TrialBalanceToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.TrialBalanceToolStripMenuItem.Text = "Trial Balance"
        '
        'ProfitAndLossAccountsToolStripMenuItem
        '
        Me.ProfitAndLossAccountsToolStripMenuItem.Name = "ProfitAndLossAccountsToolStripMenuItem"
        Me.ProfitAndLossAccountsToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ProfitAndLossAccountsToolStripMenuItem.Text = "Profit And Loss Accounts"
        '
        'TradingAccountToolStripMenuItem
        '
        Me.TradingAccountToolStripMenuItem.Name = "TradingAccountToolStripMenuItem"
        Me.TradingAccountToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.TradingAccountToolStripMenuItem.Text = "Trading Account"
        '
        'BalanceSheetToolStripMenuItem
        '
        Me.BalanceSheetToolStripMenuItem.Name = "BalanceSheetToolStripMenuItem"
        Me.BalanceSheetToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.BalanceSheetToolStripMenuItem.Text = "Balance Sheet"
        '
        'UserStatusToolStripMenuItem
        '
        Me.UserStatusToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshMenuToolStripMenuItem, Me.CreateUserToolStripMenuItem1, Me.LoginToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.UserStatusToolStripMenuItem.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserStatusToolStripMenuItem.Name = "UserStatusToolStripMenuItem"
        Me.UserStatusToolStripMenuItem.Size = New System.Drawing.Size(90, 23)
        Me.UserStatusToolStripMenuItem.Text = "User Status"
        '
        'RefreshMenuToolStripMenuItem
        '
        Me.RefreshMenuToolStripMenuItem.Name = "RefreshMenuToolStripMenuItem"
        Me.RefreshMenuToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.RefreshMenuToolStripMenuItem.Text = "Refresh Menu"
        '
        'CreateUserToolStripMenuItem1
        '
        Me.CreateUserToolStripMenuItem1.Name = "CreateUserToolStripMenuItem1"
        Me.CreateUserToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.CreateUserToolStripMenuItem1.Text = "Create User"
        '
        'LoginToolStripMenuItem
        '
        Me.LoginToolStripMenuItem.Name = "LoginToolStripMenuItem"
        Me.LoginToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.LoginToolStripMenuItem.Text = "Log Out"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.Location = New System.Drawing.Point(894, 6)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(41, 19)
        Me.lblUser.TabIndex = 2
        Me.lblUser.Text = "User"
        '
        'master1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1024, 532)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "master1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
