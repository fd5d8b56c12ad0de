Partial Class master1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ManufacturedStockReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollectionReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DcReturnLstToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlineRegisterationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompanyMasterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompanySettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinancialYearSettiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlterDbTablesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerWithoutAmcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DealerReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DealerRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RepairRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankTransactionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankBalanceReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepositReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankCancelledReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankPassedChequeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemovedCustomerListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockTransferToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockReturnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockTransferReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockReturnListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManufacturerRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LedgerCreationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VoucherEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebtorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChequeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceiptsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseTaxSearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Public WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents RvStampingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManufactureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DealerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
