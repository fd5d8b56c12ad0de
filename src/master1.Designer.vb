Partial Class master1
    Inherits System.Windows.Forms.Form

    Friend WithEvents MasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LmoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MachineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StaffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OvStampingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SundryCreditorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncomeExpenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChequeDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChequeDetailsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DcQueueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WorkReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DcAccountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MachineHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpeningStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OldCustomerEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportExelDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReorderlistToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampingRequestToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OvStampingToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RequestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RequestReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampingDueListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupStampingToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampingReportToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseListToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
