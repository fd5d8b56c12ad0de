<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class master2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LmoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpeningStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SundryCreditorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChequeDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseListToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseTaxSearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockTransferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockTransferReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockToEnggToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockToAnotherEnggToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnggStockReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnggToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChequeDetailsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesListToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncomeExpenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashBalanceReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankBalanceReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrialbalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProfitAndLossAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MasterToolStripMenuItem, Me.PurchaseToolStripMenuItem, Me.StockToolStripMenuItem, Me.ToolStripMenuItem1, Me.ReportsToolStripMenuItem, Me.AccountsToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(1024, 29)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MasterToolStripMenuItem
        '
        Me.MasterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LmoToolStripMenuItem, Me.OpeningStockToolStripMenuItem})
        Me.MasterToolStripMenuItem.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MasterToolStripMenuItem.Name = "MasterToolStripMenuItem"
        Me.MasterToolStripMenuItem.Size = New System.Drawing.Size(69, 23)
        Me.MasterToolStripMenuItem.Text = "Master"
        '
        'LmoToolStripMenuItem
        '
        Me.LmoToolStripMenuItem.Name = "LmoToolStripMenuItem"
        Me.LmoToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.LmoToolStripMenuItem.Text = "Entry"
        '
        'OpeningStockToolStripMenuItem
        '
        Me.OpeningStockToolStripMenuItem.Name = "OpeningStockToolStripMenuItem"
        Me.OpeningStockToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.OpeningStockToolStripMenuItem.Text = "Opening Stock"
        '
        'PurchaseToolStripMenuItem
        '
        Me.PurchaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntryToolStripMenuItem, Me.AccountsToolStripMenuItem, Me.SundryCreditorsToolStripMenuItem, Me.ChequeDetailsToolStripMenuItem, Me.PurchaseListToolStripMenuItem1, Me.PurchaseTaxSearchToolStripMenuItem})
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
        'ChequeDetailsToolStripMenuItem
        '
        Me.ChequeDetailsToolStripMenuItem.Name = "ChequeDetailsToolStripMenuItem"
        Me.ChequeDetailsToolStripMenuItem.Size = New System.Drawing.Size(225, 24)
        Me.ChequeDetailsToolStripMenuItem.Text = "Cheque Details"
        '
        'PurchaseListToolStripMenuItem1
        '
        Me.PurchaseListToolStripMenuItem1.Name = "PurchaseListToolStripMenuItem1"
        Me.PurchaseListToolStripMenuItem1.Size = New System.Drawing.Size(225, 24)
        Me.PurchaseListToolStripMenuItem1.Text = "Purchase List"
        '
        'PurchaseTaxSearchToolStripMenuItem
        '
        Me.PurchaseTaxSearchToolStripMenuItem.Name = "PurchaseTaxSearchToolStripMenuItem"
        Me.PurchaseTaxSearchToolStripMenuItem.Size = New System.Drawing.Size(225, 24)
        Me.PurchaseTaxSearchToolStripMenuItem.Text = "Purchase Tax Search"
        '
        'StockToolStripMenuItem
        '
        Me.StockToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReportToolStripMenuItem, Me.StockTransferToolStripMenuItem, Me.StockTransferReportToolStripMenuItem, Me.StockToEnggToolStripMenuItem, Me.StockToAnotherEnggToolStripMenuItem, Me.EnggStockReportToolStripMenuItem, Me.EnggToolStripMenuItem})
        Me.StockToolStripMenuItem.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StockToolStripMenuItem.Name = "StockToolStripMenuItem"
        Me.StockToolStripMenuItem.Size = New System.Drawing.Size(58, 23)
        Me.StockToolStripMenuItem.Text = "Stock"
        '
        'ReportToolStripMenuItem
        '
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        Me.ReportToolStripMenuItem.Size = New System.Drawing.Size(275, 24)
        Me.ReportToolStripMenuItem.Text = "Report"
        '
        'StockTransferToolStripMenuItem
        '
        Me.StockTransferToolStripMenuItem.Name = "StockTransferToolStripMenuItem"
        Me.StockTransferToolStripMenuItem.Size = New System.Drawing.Size(275, 24)
        Me.StockTransferToolStripMenuItem.Text = "Stock Transfer"
        '
        'StockTransferReportToolStripMenuItem
        '
        Me.StockTransferReportToolStripMenuItem.Name = "StockTransferReportToolStripMenuItem"
        Me.StockTransferReportToolStripMenuItem.Size = New System.Drawing.Size(275, 24)
        Me.StockTransferReportToolStripMenuItem.Text = "Stock Transfer Report"
        '
        'StockToEnggToolStripMenuItem
        '
        Me.StockToEnggToolStripMenuItem.Name = "StockToEnggToolStripMenuItem"
        Me.StockToEnggToolStripMenuItem.Size = New System.Drawing.Size(287, 24)
        Me.StockToEnggToolStripMenuItem.Text = "Move Stock To Engg."
        '
        'StockToAnotherEnggToolStripMenuItem
        '
        Me.StockToAnotherEnggToolStripMenuItem.Name = "StockToAnotherEnggToolStripMenuItem"
        Me.StockToAnotherEnggToolStripMenuItem.Size = New System.Drawing.Size(275, 24)
        Me.StockToAnotherEnggToolStripMenuItem.Text = "Transfer Stock B/w Engg."
        '
        'EnggStockReportToolStripMenuItem
        '
        Me.EnggStockReportToolStripMenuItem.Name = "EnggStockReportToolStripMenuItem"
        Me.EnggStockReportToolStripMenuItem.Size = New System.Drawing.Size(275, 24)
        Me.EnggStockReportToolStripMenuItem.Text = "Engg. Stock Transfer Report"
        '
        'EnggToolStripMenuItem
        '
        Me.EnggToolStripMenuItem.Name = "EnggToolStripMenuItem"
        Me.EnggToolStripMenuItem.Size = New System.Drawing.Size(275, 24)
        Me.EnggToolStripMenuItem.Text = "Engg. Wise Stock"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ChequeDetailsToolStripMenuItem1, Me.SalesListToolStripMenuItem1, Me.ToolStripMenuItem3})
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(56, 23)
        Me.ToolStripMenuItem1.Text = "Sales"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(196, 24)
        Me.ToolStripMenuItem2.Text = "Entry"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(196, 24)
        Me.ToolStripMenuItem4.Text = "Accounts"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(196, 24)
        Me.ToolStripMenuItem5.Text = "Sundry Debtors"
        '
        'ChequeDetailsToolStripMenuItem1
        '
        Me.ChequeDetailsToolStripMenuItem1.Name = "ChequeDetailsToolStripMenuItem1"
        Me.ChequeDetailsToolStripMenuItem1.Size = New System.Drawing.Size(196, 24)
        Me.ChequeDetailsToolStripMenuItem1.Text = "Cheque Details"
        '
        'SalesListToolStripMenuItem1
        '
        Me.SalesListToolStripMenuItem1.Name = "SalesListToolStripMenuItem1"
        Me.SalesListToolStripMenuItem1.Size = New System.Drawing.Size(196, 24)
        Me.SalesListToolStripMenuItem1.Text = "Sales List"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(196, 24)
        Me.ToolStripMenuItem3.Text = "Sales Tax Search"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IncomeExpenseToolStripMenuItem, Me.CashBalanceReportToolStripMenuItem, Me.BankBalanceReportToolStripMenuItem})
        Me.ReportsToolStripMenuItem.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(76, 23)
        Me.ReportsToolStripMenuItem.Text = "Reports"
        '
        'IncomeExpenseToolStripMenuItem
        '
        Me.IncomeExpenseToolStripMenuItem.Name = "IncomeExpenseToolStripMenuItem"
        Me.IncomeExpenseToolStripMenuItem.Size = New System.Drawing.Size(227, 24)
        Me.IncomeExpenseToolStripMenuItem.Text = "Income - Expense "
        '
        'CashBalanceReportToolStripMenuItem
        '
        Me.CashBalanceReportToolStripMenuItem.Name = "CashBalanceReportToolStripMenuItem"
        Me.CashBalanceReportToolStripMenuItem.Size = New System.Drawing.Size(227, 24)
        Me.CashBalanceReportToolStripMenuItem.Text = "Cash Balance Report"
        '
        'BankBalanceReportToolStripMenuItem
        '
        Me.BankBalanceReportToolStripMenuItem.Name = "BankBalanceReportToolStripMenuItem"
        Me.BankBalanceReportToolStripMenuItem.Size = New System.Drawing.Size(227, 24)
        Me.BankBalanceReportToolStripMenuItem.Text = "Bank Balance Report"
        '
        'AccountsToolStripMenuItem1
        '
        Me.AccountsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrialbalanceToolStripMenuItem, Me.ProfitAndLossAccountToolStripMenuItem, Me.BalanceSheetToolStripMenuItem})
        Me.AccountsToolStripMenuItem1.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccountsToolStripMenuItem1.Name = "AccountsToolStripMenuItem1"
        Me.AccountsToolStripMenuItem1.Size = New System.Drawing.Size(78, 23)
        Me.AccountsToolStripMenuItem1.Text = "Accounts"
        '
        'TrialbalanceToolStripMenuItem
        '
        Me.TrialbalanceToolStripMenuItem.Name = "TrialbalanceToolStripMenuItem"
        Me.TrialbalanceToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.TrialbalanceToolStripMenuItem.Text = "Trialbalance"
        '
        'ProfitAndLossAccountToolStripMenuItem
        '
        Me.ProfitAndLossAccountToolStripMenuItem.Name = "ProfitAndLossAccountToolStripMenuItem"
        Me.ProfitAndLossAccountToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.ProfitAndLossAccountToolStripMenuItem.Text = "Profit And Loss Account"
        '
        'BalanceSheetToolStripMenuItem
        '
        Me.BalanceSheetToolStripMenuItem.Name = "BalanceSheetToolStripMenuItem"
        Me.BalanceSheetToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.BalanceSheetToolStripMenuItem.Text = "Balance Sheet"
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.Location = New System.Drawing.Point(237, 145)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(56, 19)
        Me.lblUser.TabIndex = 3
        Me.lblUser.Text = "Label1"
        Me.lblUser.Visible = False
        '
        'master2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 529)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IsMdiContainer = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "master2"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LmoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SundryCreditorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChequeDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChequeDetailsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncomeExpenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpeningStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashBalanceReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankBalanceReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseListToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesListToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockTransferToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockTransferReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrialbalanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfitAndLossAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalanceSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseTaxSearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents StockToEnggToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnggStockReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnggToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockToAnotherEnggToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
