' Menu handlers for the main MDI window. Each click opens one child form through its VB default
' instance and makes this form its MDI parent. It then places the child at the top-left of the
' client area and restores it to Normal size. Some entries use Purch_Without_Meslno or
' Machine_Wise_Service to pick between two versions of a form, and some preset controls or a
' status value on the child. The Load handler runs Main and reads the package type once, when the
' window first loads.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports evleto.Db


Partial Public Class master1
    Inherits System.Windows.Forms.Form

   
    ''' <summary>
    ''' Every opening handler here follows the same pattern. The default instance is shared across
    ''' clicks, so a second click while the form is open reuses it instead of creating another.
    ''' Location (0,0) is relative to the MDI client area once MdiParent is set. Setting WindowState
    ''' to Normal undoes a minimized or maximized child.
    ''' </summary>
    Private Sub LmoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LmoToolStripMenuItem.Click ' Lmo form
        LmoMaster.Show()

        ' Setting MdiParent after Show moves the already visible form into this window's client
        ' area. WinForms accepts either order, and ImportIems at the end sets it before Show.
        LmoMaster.MdiParent = Me

        LmoMaster.Location = New Point(0, 0)
        LmoMaster.WindowState = FormWindowState.Normal
    End Sub
    Private Sub MachineToolStripMenuItem_Click(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) _
        Handles MachineToolStripMenuItem.Click
        machinemaster.Show()

        machinemaster.MdiParent = Me

        machinemaster.Location = New Point(0, 0)
        machinemaster.WindowState = FormWindowState.Normal

    End Sub

    Private Sub StaffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StaffToolStripMenuItem.Click
        engineermaster.Show()

        engineermaster.MdiParent = Me

        engineermaster.Location = New Point(0, 0)
        engineermaster.WindowState = FormWindowState.Normal
    End Sub

    Private Sub EntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryToolStripMenuItem.Click
        ' Purch_Without_Meslno decides which of the two purchase entry forms opens. It is called
        ' on every click, so the choice follows its current result rather than one fixed at
        ' startup.
        If Purch_Without_Meslno() = True Then
            machinepurchaseentryvb.Show()

            machinepurchaseentryvb.MdiParent = Me

            machinepurchaseentryvb.Location = New Point(0, 0)
            machinepurchaseentryvb.WindowState = FormWindowState.Normal
        Else
            machinepurchaseentryvbOld.Show()

            machinepurchaseentryvbOld.MdiParent = Me

            machinepurchaseentryvbOld.Location = New Point(0, 0)
            machinepurchaseentryvbOld.WindowState = FormWindowState.Normal

        End If

    End Sub

    Private Sub SundryCreditorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SundryCreditorsToolStripMenuItem.Click
        ' The combo text is set before Show, so the form's Load code already sees "Creditor" on
        ' first opening. Disabling the combo keeps the user from switching lists. The debtor menu
        ' further down sets the same button states and differs only in this text.
        sundrydetailsOld.cboCD.Text = "Creditor"
        sundrydetailsOld.Show()

        sundrydetailsOld.MdiParent = Me
        sundrydetailsOld.cboCD.Enabled = False
        sundrydetailsOld.btnprintdebitors.Enabled = True
        sundrydetailsOld.btnprintcreditors.Enabled = False

        sundrydetailsOld.Location = New Point(0, 0)
        sundrydetailsOld.WindowState = FormWindowState.Normal
    End Sub

    Private Sub SearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AccountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountsToolStripMenuItem.Click
        purchaseaccountsOld.Show()

        purchaseaccountsOld.MdiParent = Me

        purchaseaccountsOld.Location = New Point(0, 0)
        purchaseaccountsOld.WindowState = FormWindowState.Normal
    End Sub

    Private Sub IncomeExpenseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncomeExpenseToolStripMenuItem.Click
        otherexpenses.Show()

        otherexpenses.MdiParent = Me

        otherexpenses.Location = New Point(0, 0)
        otherexpenses.WindowState = FormWindowState.Normal
    End Sub

    Private Sub BankDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bankdetails.Show()

        bankdetails.MdiParent = Me

        bankdetails.Location = New Point(0, 0)
        bankdetails.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportToolStripMenuItem.Click
        StockReport.Show()

        StockReport.MdiParent = Me

        StockReport.Location = New Point(0, 0)
        StockReport.WindowState = FormWindowState.Normal
    End Sub

    Private Sub OvStampingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OvStampingToolStripMenuItem.Click
        Stamping.Show()

        Stamping.MdiParent = Me

        Stamping.Location = New Point(0, 0)
        Stamping.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        machinesalesentry.Show()

        machinesalesentry.MdiParent = Me

        machinesalesentry.Location = New Point(0, 0)
        machinesalesentry.WindowState = FormWindowState.Normal
    End Sub

    Private Sub StampedMachinesEportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' This menu shares the sundrydetailsOld instance with the creditor menu. Choosing it while
        ' the creditor list is open changes that window's combo text to "Debtor" in place instead
        ' of opening a second window.
        sundrydetailsOld.cboCD.Text = "Debtor"
        sundrydetailsOld.Show()

        sundrydetailsOld.MdiParent = Me
        sundrydetailsOld.cboCD.Enabled = False
        sundrydetailsOld.btnprintdebitors.Enabled = True
        sundrydetailsOld.btnprintcreditors.Enabled = False
        sundrydetailsOld.Location = New Point(0, 0)
        sundrydetailsOld.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MachinePurchaseSearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MachineSalesSearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AmcDueListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub StampingDueListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ChequeDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChequeDetailsToolStripMenuItem.Click
        chequedetails.Show()

        chequedetails.MdiParent = Me

        chequedetails.Location = New Point(0, 0)
        chequedetails.WindowState = FormWindowState.Normal
        ' status and lblstatus are set after Show, so on first opening the form's Load code runs
        ' before they change. This menu and the next share one chequedetails instance and differ
        ' only in leaving status at 1 or 0. Text = 1 converts the integer to "1", which matches
        ' the string "0" used below.
        chequedetails.status = 1
        chequedetails.lblstatus.Text = 1
    End Sub

    Private Sub ChequeDetailsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChequeDetailsToolStripMenuItem1.Click
        chequedetails.Show()

        chequedetails.MdiParent = Me

        chequedetails.Location = New Point(0, 0)
        chequedetails.status = 0
        chequedetails.lblstatus.Text = "0"
        chequedetails.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        salesaccountsOld.Show()

        salesaccountsOld.MdiParent = Me

        salesaccountsOld.Location = New Point(0, 0)
        salesaccountsOld.WindowState = FormWindowState.Normal
    End Sub

    Private Sub DcQueueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DcQueueToolStripMenuItem.Click
        dcqueue.Show()

        dcqueue.MdiParent = Me

        dcqueue.Location = New Point(0, 0)
        dcqueue.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ServiceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceToolStripMenuItem.Click
        ' Machine_Wise_Service picks which report form opens. Each version hides a different grid
        ' column: index 0 on the old form and index 1 on the other. Indexing Columns throws
        ' ArgumentOutOfRangeException if the grid has fewer columns at that moment.
        If Machine_Wise_Service() = True Then
            serviceworkreportOld.Show()

            serviceworkreportOld.MdiParent = Me

            serviceworkreportOld.Location = New Point(0, 0)
            serviceworkreportOld.dgviewdetails.Columns(0).Visible = False
            serviceworkreportOld.WindowState = FormWindowState.Normal
        Else
            serviceworkreport.Show()

            serviceworkreport.MdiParent = Me

            serviceworkreport.Location = New Point(0, 0)
            serviceworkreport.dgviewdetails.Columns(1).Visible = False
            serviceworkreport.WindowState = FormWindowState.Normal
        End If

    End Sub

    Private Sub CustomersListToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomersListToolStripMenuItem1.Click
        customersearching.Show()

        customersearching.MdiParent = Me

        customersearching.Location = New Point(0, 0)
        customersearching.WindowState = FormWindowState.Normal
    End Sub

    Private Sub SalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesToolStripMenuItem.Click
        salesexecutivereport.Show()

        salesexecutivereport.MdiParent = Me

        salesexecutivereport.Location = New Point(0, 0)
        salesexecutivereport.WindowState = FormWindowState.Normal
    End Sub

    Private Sub DcAccountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DcAccountsToolStripMenuItem.Click
        dcaccounts.Show()

        dcaccounts.MdiParent = Me

        dcaccounts.Location = New Point(0, 0)
        dcaccounts.WindowState = FormWindowState.Normal
    End Sub

    Private Sub MachineHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MachineHistoryToolStripMenuItem.Click
        customerhistory.Show()

        customerhistory.MdiParent = Me

        customerhistory.Location = New Point(0, 0)
        customerhistory.WindowState = FormWindowState.Normal
        ' Hiding the combo and its label leaves txtmeslno as the only lookup input. Focus is
        ' called last, after Show, because a control must be visible on a shown form to take
        ' focus.
        customerhistory.cbomeslno.Visible = False
        customerhistory.Label6.Visible = False
        customerhistory.txtmeslno.Focus()
    End Sub

    Private Sub master1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Main runs first at startup. The package type is then read once into TypOfPackage, so
        ' later code sees the value fetched when this window loaded.
        Main()
        TypOfPackage = User.TypofPackage()

        ' This menu entry is hidden on every load, whatever the package type.
        StockReturnToolStripMenuItem.Visible = False
    End Sub

    Private Sub OpeningStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpeningStockToolStripMenuItem.Click
        ' This uses the same switch as the purchase entry menu. Purch_Without_Meslno picks between
        ' the two opening stock forms, so both menus follow one setting.
        If Purch_Without_Meslno() = True Then
            OpeningStockEntry.Show()

            OpeningStockEntry.MdiParent = Me

            OpeningStockEntry.Location = New Point(0, 0)
            OpeningStockEntry.WindowState = FormWindowState.Normal
        Else
            OpeningStockEntryOld.Show()

            OpeningStockEntryOld.MdiParent = Me

            OpeningStockEntryOld.Location = New Point(0, 0)
            OpeningStockEntryOld.WindowState = FormWindowState.Normal
        End If


    End Sub

    Private Sub OldCustomerEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OldCustomerEntryToolStripMenuItem.Click
        
    End Sub

    Private Sub ImportDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportDetailsToolStripMenuItem.Click
        ' Here MdiParent is set before Show, so the form appears inside this window from the start
        ' instead of being shown first and then moved in.
        ImportIems.MdiParent = Me
        ImportIems.Show()

        ImportIems.Location = New Point(0, 0)
        ImportIems.WindowState = FormWindowState.Normal

    End Sub
End Class
