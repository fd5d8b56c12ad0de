' An MDI parent window that opens child forms from its menu strip and decides which menu items the
' signed-in user can see. On load, Main resolves the user from the label text through
' clsUserRights. It then either shows every menu item for an admin, or hides them all and shows
' again only the names returned from user_menus joined to user_roles for master_form 2.
' RefreshMenuItems rebuilds the user_menus rows for master_form 2 from the current menu tree in
' one transaction, so the stored names match those ShowMenu compares against. Both database
' routines share the connection con1, opening it only when closed and closing it when done, while
' most click handlers show a form's default instance inside this window at the top-left corner.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Public Class master2
    Dim con As New connectionclass
    ''' <summary>
    ''' Built from the connection string that connectionclass exposes as dupconstr, and shared by
    ''' RefreshMenuItems and ShowMenu, which each open it only if it is closed.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)

    ''' <summary>
    ''' Kept at class level so the Catch block in RefreshMenuItems can roll back. It can still hold
    ''' an earlier, already committed transaction when a later run fails before BeginTransaction.
    ''' </summary>
    Dim trans As SqlClient.SqlTransaction
    Dim UserName As String
    Dim User_ID As Integer
    ''' <summary>
    ''' Filled by SetUserRights in Main; ShowMenu later reads UserID from it, so Main must run
    ''' before ShowMenu.
    ''' </summary>
    Dim user As New clsUserRights
    Dim User_Admin As Boolean

    ''' <summary>
    ''' Each handler shows the form first and then sets Location, so the position is applied to the
    ''' form already on screen: (0, 0) is the top-left of this window's client area once MdiParent
    ''' is set. Setting WindowState to Normal restores a child that was left minimized or maximized.
    ''' </summary>
    Private Sub LmoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LmoToolStripMenuItem.Click
        sparesmaster.Show()
        sparesmaster.MdiParent = Me
        sparesmaster.Location = New Point(0, 0)
        sparesmaster.WindowState = FormWindowState.Normal
    End Sub

    Private Sub EntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryToolStripMenuItem.Click
        SPARESPURCHASEENTRY.Show()
        SPARESPURCHASEENTRY.MdiParent = Me
        SPARESPURCHASEENTRY.Location = New Point(0, 0)
        SPARESPURCHASEENTRY.WindowState = FormWindowState.Normal

    End Sub

    Private Sub AccountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountsToolStripMenuItem.Click
        purchaseaccountsOld.Show()
        purchaseaccountsOld.MdiParent = Me
        purchaseaccountsOld.Location = New Point(0, 0)
        purchaseaccountsOld.WindowState = FormWindowState.Normal

    End Sub

    ''' <summary>
    ''' The two cheque-details entries open the same default instance and differ only in status, 1
    ''' here and 0 in ChequeDetailsToolStripMenuItem1. Both status and the label are set after Show,
    ''' so the form's Load has already run before they change.
    ''' </summary>
    Private Sub ChequeDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChequeDetailsToolStripMenuItem.Click
        chequedetails.Show()
        chequedetails.MdiParent = Me
        chequedetails.Location = New Point(0, 0)
        chequedetails.WindowState = FormWindowState.Normal
        chequedetails.status = 1
        chequedetails.lblstatus.Text = 1

    End Sub

    ''' <summary>
    ''' Creditors and debtors (ToolStripMenuItem5) share one sundry-details instance. The combo is
    ''' fixed to "Creditor" and disabled, so the user cannot switch the party type from this entry.
    ''' </summary>
    Private Sub SundryCreditorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SundryCreditorsToolStripMenuItem.Click
        sundrydetailsOld.Show()
        sundrydetailsOld.MdiParent = Me
        sundrydetailsOld.cboCD.Text = "Creditor"
        sundrydetailsOld.cboCD.Enabled = False
        sundrydetailsOld.btnprintdebitors.Enabled = True
        sundrydetailsOld.btnprintcreditors.Enabled = False
        sundrydetailsOld.Location = New Point(0, 0)
        sundrydetailsOld.WindowState = FormWindowState.Normal

    End Sub

    Private Sub ReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportToolStripMenuItem.Click
        SPARESSTOCKREPORT.Show()
        SPARESSTOCKREPORT.MdiParent = Me
        SPARESSTOCKREPORT.Location = New Point(0, 0)
        SPARESSTOCKREPORT.WindowState = FormWindowState.Normal

    End Sub
    Private Sub IncomeExpenseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncomeExpenseToolStripMenuItem.Click
        otherexpenses.Show()
        otherexpenses.MdiParent = Me
        otherexpenses.Location = New Point(0, 0)
        otherexpenses.WindowState = FormWindowState.Normal

    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        sparessalesentry.Show()
        sparessalesentry.MdiParent = Me
        sparessalesentry.Location = New Point(0, 0)
        sparessalesentry.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        salesaccountsOld.Show()
        salesaccountsOld.MdiParent = Me
        salesaccountsOld.Location = New Point(0, 0)
        salesaccountsOld.WindowState = FormWindowState.Normal

    End Sub

    ''' <summary>
    ''' Same form as the creditors entry, but the combo is locked to "Debtor". Because the instance
    ''' is shared, opening this entry while the creditors view is open switches that same window to
    ''' debtors.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        sundrydetailsOld.Show()
        sundrydetailsOld.MdiParent = Me
        sundrydetailsOld.cboCD.Text = "Debtor"
        sundrydetailsOld.cboCD.Enabled = False
        sundrydetailsOld.btnprintdebitors.Enabled = True
        sundrydetailsOld.btnprintcreditors.Enabled = False

        sundrydetailsOld.Location = New Point(0, 0)
        sundrydetailsOld.WindowState = FormWindowState.Normal

    End Sub

    ''' <summary>
    ''' Sets status to 0 and the label to "0", the counterpart of the status 1 set by
    ''' ChequeDetailsToolStripMenuItem_Click on the same instance.
    ''' </summary>
    Private Sub ChequeDetailsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChequeDetailsToolStripMenuItem1.Click
        chequedetails.Show()
        chequedetails.MdiParent = Me
        chequedetails.Location = New Point(0, 0)
        chequedetails.WindowState = FormWindowState.Normal
        chequedetails.status = 0
        chequedetails.lblstatus.Text = "0"

    End Sub

    Private Sub DCQueueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Unlike the neighbouring handlers, this one sets MdiParent before Show, so the form appears
    ''' inside this window from its first display.
    ''' </summary>
    Private Sub OpeningStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpeningStockToolStripMenuItem.Click
        openingStockSpares.MdiParent = Me
        openingStockSpares.Show()
        openingStockSpares.Location = New Point(0, 0)
        openingStockSpares.WindowState = FormWindowState.Normal

    End Sub

    Private Sub CashBalanceReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashBalanceReportToolStripMenuItem.Click

        cashinhandreport.Show()
        cashinhandreport.MdiParent = Me
        cashinhandreport.Location = New Point(0, 0)
        cashinhandreport.WindowState = FormWindowState.Normal

    End Sub

    Private Sub BankBalanceReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankBalanceReportToolStripMenuItem.Click
        bankbalreport.Show()
        bankbalreport.MdiParent = Me
        bankbalreport.Location = New Point(0, 0)
        bankbalreport.WindowState = FormWindowState.Normal

    End Sub

    Private Sub PurchaseListToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseListToolStripMenuItem1.Click
        sparespurchasesearch.Show()
        sparespurchasesearch.MdiParent = Me
        sparespurchasesearch.Location = New Point(0, 0)
        sparespurchasesearch.WindowState = FormWindowState.Normal

    End Sub

    Private Sub SalesListToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesListToolStripMenuItem1.Click
        sparessalessearch.Show()
        sparessalessearch.MdiParent = Me
        sparessalessearch.Location = New Point(0, 0)
        sparessalessearch.WindowState = FormWindowState.Normal

    End Sub

    Private Sub StockTransferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockTransferToolStripMenuItem.Click
        StockTransfer.Show()
        StockTransfer.MdiParent = Me
        StockTransfer.Location = New Point(0, 0)
        StockTransfer.WindowState = FormWindowState.Normal

    End Sub

    ''' <summary>
    ''' Clears TrnType on the shared report instance, so a value of "Engg" left by
    ''' EnggStockReportToolStripMenuItem_Click does not carry over into the general stock-transfer
    ''' report.
    ''' </summary>
    Private Sub StockTransferReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockTransferReportToolStripMenuItem.Click
        StocktransferReportNew.Show()
        StocktransferReportNew.MdiParent = Me
        StocktransferReportNew.Location = New Point(0, 0)
        StocktransferReportNew.WindowState = FormWindowState.Normal
        StocktransferReportNew.TrnType = Nothing

    End Sub

    Private Sub TrialbalanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrialbalanceToolStripMenuItem.Click
        TrialBalanceOld.Show()
        TrialBalanceOld.MdiParent = Me
        TrialBalanceOld.Location = New Point(0, 0)
        TrialBalanceOld.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ProfitAndLossAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfitAndLossAccountToolStripMenuItem.Click
        ProfitAndLossAccount.Show()
        ProfitAndLossAccount.MdiParent = Me
        ProfitAndLossAccount.Location = New Point(0, 0)
        ProfitAndLossAccount.WindowState = FormWindowState.Normal
    End Sub

    Private Sub BalanceSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceSheetToolStripMenuItem.Click
        BalanceSheetOld.Show()
        BalanceSheetOld.MdiParent = Me
        BalanceSheetOld.Location = New Point(0, 0)
        BalanceSheetOld.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Close disposes any open instance, so the next reference creates a fresh default instance.
    ''' TrnTyp is therefore set on the new form before Show raises its Load event. Here it gets
    ''' "SAL" and the sale caption, while PurchaseTaxSearchToolStripMenuItem_Click uses "PUR".
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Spares_Purch_Tax.Close()
        Spares_Purch_Tax.MdiParent = Me
        Spares_Purch_Tax.TrnTyp = "SAL"
        Spares_Purch_Tax.Show()
        Spares_Purch_Tax.Text = "Spares Sale Tax"
        Spares_Purch_Tax.Location = New Point(0, 0)
        Spares_Purch_Tax.WindowState = FormWindowState.Normal

    End Sub

    ''' <summary>
    ''' Same close-then-reopen sequence as the sale entry, but with TrnTyp "PUR" and a purchase
    ''' caption, so one form serves both directions.
    ''' </summary>
    Private Sub PurchaseTaxSearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseTaxSearchToolStripMenuItem.Click
        Spares_Purch_Tax.Close()
        Spares_Purch_Tax.MdiParent = Me
        Spares_Purch_Tax.TrnTyp = "PUR"

        Spares_Purch_Tax.Show()
        Spares_Purch_Tax.Text = "Spares Purchase Tax"
        Spares_Purch_Tax.Location = New Point(0, 0)
        Spares_Purch_Tax.WindowState = FormWindowState.Normal

    End Sub

    ''' <summary>
    ''' StartPosition Manual makes the form honour the Location set here, (10, 40), instead of a
    ''' position chosen by Windows.
    ''' </summary>
    Private Sub UserRightsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UserRights.MdiParent = Me
        UserRights.StartPosition = FormStartPosition.Manual
        UserRights.Location = New Point(10, 40)
        UserRights.Show()
    End Sub
    ''' <summary>
    ''' Rewrites the user_menus rows for master_form 2 to mirror the menu tree, from the top-level
    ''' items down four nested levels. The delete and every insert run in one transaction, so a
    ''' failure part-way rolls back and leaves the previous rows intact. Items with the same name at
    ''' different places each get their own row.
    ''' </summary>
    Private Sub RefreshMenuItems()
        Dim sql As String
        Dim cmd As SqlClient.SqlCommand
        Dim mnu As ToolStripMenuItem
        Dim mnu1 As ToolStripMenuItem
        Dim mnu2 As ToolStripMenuItem
        Dim mnu3 As ToolStripMenuItem
        Dim mnu4 As ToolStripMenuItem
        Try
            If con1.State = ConnectionState.Closed Then con1.Open()
            trans = con1.BeginTransaction()
            ' Deleting first keeps repeated runs from piling up duplicate rows. For example, one
            ' top menu with two items, each holding one subitem, always ends with exactly 1 + 2 +
            ' 2 = 5 rows.
            sql = "delete from USER_MENUS where master_form=2"
            cmd = New SqlClient.SqlCommand(sql, con1, trans)
            cmd.ExecuteNonQuery()

            ' Name is stored trimmed, and ShowMenu matches against the item Name, not the visible
            ' Text; Text goes into description only.
            For Each mnu In Me.MenuStrip1.Items
                ' menu name, description,form_name
                sql = " insert into user_menus(menu_name,description,master_form) values(@menu_name,@description,2)"
                cmd = New SqlClient.SqlCommand(sql, con1, trans)
                cmd.Parameters.AddWithValue("@menu_name", mnu.Name.Trim)
                cmd.Parameters.AddWithValue("@description", mnu.Text.Trim)
                cmd.ExecuteNonQuery()
                ' insert level 1 menu items
                For Each mnu1 In mnu.DropDown.Items
                    sql = " insert into user_menus (menu_name,description,master_form) values(@menu_name,@description,2)"
                    cmd = New SqlClient.SqlCommand(sql, con1, trans)
                    cmd.Parameters.AddWithValue("@menu_name", mnu1.Name.Trim)
                    cmd.Parameters.AddWithValue("@description", mnu1.Text.Trim)
                    cmd.ExecuteNonQuery()
                    ' insert level 2 menu items
                    For Each mnu2 In mnu1.DropDown.Items
                        sql = " insert into user_menus (menu_name,description,master_form) values(@menu_name,@description,2)"
                        cmd = New SqlClient.SqlCommand(sql, con1, trans)
                        cmd.Parameters.AddWithValue("@menu_name", mnu2.Name.Trim)
                        cmd.Parameters.AddWithValue("@description", mnu2.Text.Trim)
                        cmd.ExecuteNonQuery()
                        ' insert level 3 menu items
                        For Each mnu3 In mnu2.DropDown.Items
                            sql = " insert into user_menus (menu_name,description,master_form) values(@menu_name,@description,2)"
                            cmd = New SqlClient.SqlCommand(sql, con1, trans)
                            cmd.Parameters.AddWithValue("@menu_name", mnu3.Name.Trim)
                            cmd.Parameters.AddWithValue("@description", mnu3.Text.Trim)
                            cmd.ExecuteNonQuery()
                            ' insert level 4 menu items
                            For Each mnu4 In mnu3.DropDown.Items
                                sql = " insert into user_menus (menu_name,description,master_form) values(@menu_name,@description,2)"
                                cmd = New SqlClient.SqlCommand(sql, con1, trans)
                                cmd.Parameters.AddWithValue("@menu_name", mnu4.Name.Trim)
                                cmd.Parameters.AddWithValue("@description", mnu4.Text.Trim)
                                cmd.ExecuteNonQuery()
                            Next
                        Next
                    Next
                Next
            Next
            ' Commit comes before Close; closing first would end the connection with the
            ' transaction still pending.
            trans.Commit()
            con1.Close()

            MsgBox("Completed", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message)
            ' After a commit the transaction's Connection is Nothing, so this check skips Rollback
            ' when the error happened after commit. It also skips Rollback when trans still holds
            ' an earlier committed transaction.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
            con1.Close()
        End Try

    End Sub

    Private Sub RefreshMenuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Asks for confirmation first, because the rebuild deletes and re-inserts every
        ' master_form 2 row.
        If (MsgBox("Do you want to refresh menu items ?", MsgBoxStyle.YesNo)) = MsgBoxResult.Yes Then
            Me.RefreshMenuItems()
        End If
    End Sub

    ''' <summary>
    ''' Runs from the Load event, so lblUser must already hold the user name before the form is
    ''' first shown. Otherwise SetUserRights receives whatever the label holds at load time.
    ''' </summary>
    Public Sub Main()
        Me.user.SetUserRights(Me.lblUser.Text.Trim)
        Me.UserName = Me.user.UserName
        Me.User_ID = Me.user.UserID
        Me.User_Admin = Me.user.Right_To_Admin
        ' show menus according to user rights
        If Me.User_Admin = True Then
            ' user is admin then show all menu & submenu items
            Me.Showall()
        Else
            ' if user is not admin then show menu items as per user rights
            Me.ShowMenu()
        End If

    End Sub

    ''' <summary>
    ''' Makes the top-level items and four nested levels visible. Items nested deeper keep whatever
    ''' visibility they already had.
    ''' </summary>
    Private Sub Showall()
        ' show all menu items
        Dim mnu As ToolStripMenuItem
        Dim mnu1 As ToolStripMenuItem
        Dim mnu2 As ToolStripMenuItem
        Dim mnu3 As ToolStripMenuItem
        Dim mnu4 As ToolStripMenuItem
        '
        For Each mnu In Me.MenuStrip1.Items
            mnu.Visible = True
            For Each mnu1 In mnu.DropDown.Items
                mnu1.Visible = True
                For Each mnu2 In mnu1.DropDown.Items
                    mnu2.Visible = True
                    For Each mnu3 In mnu2.DropDown.Items
                        mnu3.Visible = True
                        For Each mnu4 In mnu3.DropDown.Items
                            mnu4.Visible = True
                        Next
                    Next
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Hides every item first, so only names granted to the user come back. On an exception the
    ''' message is shown and items hidden so far stay hidden. A granted child stays unreachable
    ''' unless its parent's name is also granted, since a hidden parent never opens its dropdown.
    ''' </summary>
    Private Sub ShowMenu()
        Dim mnu As ToolStripMenuItem
        Dim mnu1 As ToolStripMenuItem
        Dim mnu2 As ToolStripMenuItem
        Dim mnu3 As ToolStripMenuItem
        Dim mnu4 As ToolStripMenuItem
        ' first hide all menu items 
        Try
            For Each mnu In Me.MenuStrip1.Items
                mnu.Visible = False
                For Each mnu1 In mnu.DropDown.Items
                    mnu1.Visible = False
                    For Each mnu2 In mnu1.DropDown.Items
                        mnu2.Visible = False
                        For Each mnu3 In mnu2.DropDown.Items
                            mnu3.Visible = False
                            For Each mnu4 In mnu3.DropDown.Items
                                mnu4.Visible = False
                            Next
                        Next
                    Next
                Next
            Next
            '
            '
            ' now get menu items to be shown from user_menus 
            If Me.con1.State = ConnectionState.Closed Then Me.con1.Open()
            ' Returns one row per menu the user holds a role for on this window. The join requires
            ' user_roles.menu_id to match the menu_id of the rows that RefreshMenuItems writes.
            Dim cmd As New SqlClient.SqlCommand("select menu_name from user_menus m inner join user_roles r on r.menu_id=m.menu_id where master_form=2 and user_id=@user_id", con1)
            ' Val turns UserID into a Double before it is sent as the parameter value.
            cmd.Parameters.AddWithValue("@user_id", Val(user.UserID))
            Dim read As SqlClient.SqlDataReader
            '
            read = cmd.ExecuteReader

            ' Each returned name is compared against every item at every level, so a name matches
            ' wherever the item sits. For example, a row "reporttoolstripmenuitem" shows
            ' ReportToolStripMenuItem, because both sides are upper-cased before comparing.
            Do While read.Read
                For Each mnu In Me.MenuStrip1.Items
                    If mnu.Name.ToUpper = UCase(read.Item(0)) Then mnu.Visible = True
                    For Each mnu1 In mnu.DropDown.Items
                        If mnu1.Name.ToUpper = UCase(read.Item(0)) Then mnu1.Visible = True
                        For Each mnu2 In mnu1.DropDown.Items
                            If mnu2.Name.ToUpper = UCase(read.Item(0)) Then mnu2.Visible = True
                            For Each mnu3 In mnu2.DropDown.Items
                                If mnu3.Name.ToUpper = UCase(read.Item(0)) Then mnu3.Visible = True
                                For Each mnu4 In mnu3.DropDown.Items
                                    If mnu4.Name.ToUpper = UCase(read.Item(0)) Then mnu4.Visible = True
                                Next
                            Next
                        Next
                    Next
                Next
            Loop
            ' The reader is closed before the connection so the shared con1 is left ready for the
            ' next command.
            read.Close()
            Me.con1.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Applying user rights on load means the menus reflect the current user before any item can be
    ''' clicked.
    ''' </summary>
    Private Sub master2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Main()

    End Sub

    Private Sub StockToEnggToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockToEnggToolStripMenuItem.Click
        StkTransferToEngg.Show()
        StkTransferToEngg.MdiParent = Me
        StkTransferToEngg.Location = New Point(0, 0)
    End Sub

    ''' <summary>
    ''' Reuses the stock-transfer report with TrnType "Engg" and renames the purpose column header
    ''' to "Engineer Name". The header change stays on this shared instance for as long as it
    ''' remains open.
    ''' </summary>
    Private Sub EnggStockReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnggStockReportToolStripMenuItem.Click
        StocktransferReportNew.Show()
        StocktransferReportNew.MdiParent = Me
        StocktransferReportNew.Location = New Point(0, 0)
        StocktransferReportNew.WindowState = FormWindowState.Normal
        StocktransferReportNew.TrnType = "Engg"
        StocktransferReportNew.dgviewitem.Columns("colpurpose").HeaderText = "Engineer Name"
    End Sub

    Private Sub EnggToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnggToolStripMenuItem.Click
        Engg_Stock.Show()
        Engg_Stock.MdiParent = Me
        Engg_Stock.Location = New Point(0, 0)
        Engg_Stock.WindowState = FormWindowState.Normal
    End Sub

    Private Sub StockToAnotherEnggToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockToAnotherEnggToolStripMenuItem.Click
        StkTransferToOther.Show()
        StkTransferToOther.MdiParent = Me
        StkTransferToOther.Location = New Point(0, 0)
        StkTransferToOther.WindowState = FormWindowState.Normal
    End Sub

    Private Sub PurchaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PurchaseToolStripMenuItem.Click

    End Sub
End Class
