' Drives the main window's menus, decides which items each user may see, and opens child windows
' from menu clicks. RefreshMenuItems rebuilds the user_menus table from the menu trees of this
' form and master2 in one transaction. Main later reads that table back: it loads the current
' user's rights, then picks Showall or ShowMenu from the admin flag and the company package
' returned by SelectPackage, then applies privilege and company-setting overrides. ShowMenu hides
' every item and re-shows those whose names come back from user_menus, so the item Name values set
' in the designer are the link between the form and the database. The click handlers attach forms
' to this window as MDI children and position them.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class master1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With a GST status loaded, sales open the GST tax report screen with transaction type SAL.
    ''' With an empty status they open the older tax form captioned Sales Tax, which gets the same
    ''' SAL type.
    ''' </summary>
    Private Sub SaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaleToolStripMenuItem.Click
        GST = load_GST_Status()
        If GST <> "" Then

            ' Closing first disposes any open instance, so the reference below gets a fresh
            ' default instance. An already open report is then reopened with this menu's settings
            ' instead of only being brought forward.
            gstBilltaxrepo.Close()
            gstBilltaxrepo.MdiParent = Me
            gstBilltaxrepo.Trn_Type = "SAL"
            gstBilltaxrepo.Show()
            gstBilltaxrepo.Location = New Point(0, 25)
            gstBilltaxrepo.WindowState = FormWindowState.Normal
        Else
            Machine_Purch_Tax.MdiParent = Me

            ' TrnTyp and the caption are assigned after Show, so anything the form's load code
            ' does runs before they are set.
            Machine_Purch_Tax.Show()
            Machine_Purch_Tax.TrnTyp = "SAL"
            Machine_Purch_Tax.Text = "Sales Tax"
            Machine_Purch_Tax.Location = New Point(0, 0)
            Machine_Purch_Tax.WindowState = FormWindowState.Normal
        End If

    End Sub

    Private Sub RefreshMenuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshMenuToolStripMenuItem.Click
        ' Refreshing empties and rebuilds user_menus, so the user is asked to confirm first.
        If (MsgBox("Do you want to refresh menu items ?", MsgBoxStyle.YesNo)) = MsgBoxResult.Yes Then
            RefreshMenuItems()
        End If
    End Sub
    ''' <summary>
    ''' Replaces the contents of user_menus with one row per menu item of this form (master_form 1)
    ''' and of master2 (master_form 2), walking five levels of dropdowns. Every statement shares one
    ''' transaction held in the shared trans field, so either the whole rebuilt list and the package
    ''' flags are committed or nothing changes. Each item at every level must be a
    ''' ToolStripMenuItem; any other item type fails the For Each cast and sends control to the
    ''' Catch.
    ''' </summary>
    Private Sub RefreshMenuItems()
        Try
            Dim sQuery As String
            Dim Cmd As SqlCommand
            If con1.State = ConnectionState.Closed Then con1.Open()
            ' The truncate, every insert and Update_Admin_Menus_By_Package all join this
            ' transaction. SQL Server rolls back a truncate like any other statement, so a failure
            ' restores the old rows.
            trans = con1.BeginTransaction
            sQuery = "truncate table USER_MENUS"

            Cmd = New SqlCommand(sQuery, con1, trans)
            Cmd.ExecuteNonQuery()
            ' Parent rows are inserted before their children, so a tree File > Open produces File
            ' and then Open. Names and captions are trimmed before they are stored. Hidden items
            ' are recorded too, because visibility is not checked.
            For Each x As ToolStripMenuItem In MenuStrip1.Items
                sQuery = " insert into user_menus(menu_name,description,master_form) values(@menu_name,@description,1)"
                Cmd = New SqlCommand(sQuery, con1, trans)
                Cmd.Parameters.AddWithValue("@menu_name", x.Name.Trim)
                Cmd.Parameters.AddWithValue("@description", x.Text.Trim)
                Cmd.ExecuteNonQuery()
                For Each y As ToolStripMenuItem In x.DropDown.Items
                    sQuery = " insert into user_menus (menu_name,description,master_form) values(@menu_name,@description,1)"
                    Cmd = New SqlCommand(sQuery, con1, trans)
                    Cmd.Parameters.AddWithValue("@menu_name", y.Name.Trim)
                    Cmd.Parameters.AddWithValue("@description", y.Text.Trim)
                    Cmd.ExecuteNonQuery()
                    For Each z As ToolStripMenuItem In y.DropDown.Items
                        sQuery = " insert into user_menus (menu_name,description,master_form) values(@menu_name,@description,1)"
                        Cmd = New SqlCommand(sQuery, con1, trans)
                        Cmd.Parameters.AddWithValue("@menu_name", z.Name.Trim)
                        Cmd.Parameters.AddWithValue("@description", z.Text.Trim)
                        Cmd.ExecuteNonQuery()
                        For Each w As ToolStripMenuItem In z.DropDown.Items
                            sQuery = " insert into user_menus (menu_name,description,master_form) values(@menu_name,@description,1)"
                            Cmd = New SqlCommand(sQuery, con1, trans)
                            Cmd.Parameters.AddWithValue("@menu_name", w.Name.Trim)
                            Cmd.Parameters.AddWithValue("@description", w.Text.Trim)
                            Cmd.ExecuteNonQuery()
                            For Each v As ToolStripMenuItem In w.DropDown.Items
                                sQuery = " insert into user_menus (menu_name,description,master_form) values(@menu_name,@description,1)"
                                Cmd = New SqlCommand(sQuery, con1, trans)
                                Cmd.Parameters.AddWithValue("@menu_name", v.Name.Trim)
                                Cmd.Parameters.AddWithValue("@description", v.Text.Trim)
                                Cmd.ExecuteNonQuery()
                            Next
                        Next

                    Next
                Next
            Next
            ' My.Forms.master2 returns that form's default instance and creates it if needed, so
            ' its menu tree can be read without the form being shown. Its rows carry master_form
            ' 2.
            For Each x As ToolStripMenuItem In My.Forms.master2.MenuStrip1.Items
                sQuery = " insert into user_menus(menu_name,description,master_form) values(@menu_name,@description,2)"
                Cmd = New SqlCommand(sQuery, con1, trans)
                Cmd.Parameters.AddWithValue("@menu_name", x.Name.Trim)
                Cmd.Parameters.AddWithValue("@description", x.Text.Trim)
                Cmd.ExecuteNonQuery()
                For Each y As ToolStripMenuItem In x.DropDown.Items
                    sQuery = " insert into user_menus (menu_name,description,master_form) values(@menu_name,@description,2)"
                    Cmd = New SqlCommand(sQuery, con1, trans)
                    Cmd.Parameters.AddWithValue("@menu_name", y.Name.Trim)
                    Cmd.Parameters.AddWithValue("@description", y.Text.Trim)
                    Cmd.ExecuteNonQuery()
                    For Each z As ToolStripMenuItem In y.DropDown.Items
                        sQuery = " insert into user_menus (menu_name,description,master_form) values(@menu_name,@description,2)"
                        Cmd = New SqlCommand(sQuery, con1, trans)
                        Cmd.Parameters.AddWithValue("@menu_name", z.Name.Trim)
                        Cmd.Parameters.AddWithValue("@description", z.Text.Trim)
                        Cmd.ExecuteNonQuery()
                        For Each w As ToolStripMenuItem In z.DropDown.Items
                            sQuery = " insert into user_menus (menu_name,description,master_form) values(@menu_name,@description,2)"
                            Cmd = New SqlCommand(sQuery, con1, trans)
                            Cmd.Parameters.AddWithValue("@menu_name", w.Name.Trim)
                            Cmd.Parameters.AddWithValue("@description", w.Text.Trim)
                            Cmd.ExecuteNonQuery()
                            For Each v As ToolStripMenuItem In w.DropDown.Items
                                sQuery = " insert into user_menus (menu_name,description,master_form) values(@menu_name,@description,2)"
                                Cmd = New SqlCommand(sQuery, con1, trans)
                                Cmd.Parameters.AddWithValue("@menu_name", v.Name.Trim)
                                Cmd.Parameters.AddWithValue("@description", v.Text.Trim)
                                Cmd.ExecuteNonQuery()
                            Next
                        Next

                    Next
                Next
            Next
            ' Runs inside the same transaction before the commit, so the package flags apply to
            ' the rows just inserted.
            Update_Admin_Menus_By_Package(con1, trans)
            trans.Commit()
            con1.Close()
            MsgBox("Completed", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        Catch ex As Exception
            MsgBox(ex.Message)
            ' A committed or rolled-back SqlTransaction has no Connection. The rollback therefore
            ' runs only on a transaction that is still open, and is skipped when the failure came
            ' before BeginTransaction and trans still holds an older, finished transaction.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
            con1.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Applies the logged-in user's menu visibility, and the order of steps matters. Rights are
    ''' loaded first, then the package chooses between Showall and ShowMenu, then privilege and
    ''' company-setting overrides adjust single items. TradingAccount is hidden last, whatever the
    ''' earlier steps did.
    ''' </summary>
    Sub Main()

        'script for user permessions

        User.SetUserRights(lblUser.Text.Trim)
        User_Name = User.UserName
        User_ID = User.UserID
        User_Admin = User.Right_To_Admin
        Dim A As String
        ' An admin on FULL PACK sees everything, and anyone on STAMPING goes through
        ' ShowMenu(True). A non-admin on FULL PACK goes through ShowMenu(False). Any other package
        ' value, including Nothing, leaves the menus as they were.
        A = SelectPackage()
        If User_Admin = True And A = "FULL PACK" Then
            Showall()
        ElseIf User_Admin = True And A = "STAMPING" Then
            ShowMenu(True)
        ElseIf A = "STAMPING" Then
            ShowMenu(True)
        ElseIf A = "FULL PACK" Then
            ShowMenu(False)
        End If
        ' The shortcut panel is shown as an MDI child only for users who have the shortcut right.
        If User.Right_View_ShortCuts = True Then
            ContolPanel.Show()
            ContolPanel.MdiParent = Me
        Else
            ContolPanel.Hide()
        End If

        ' Privilege overrides run after the package step. A Super Administrator loses the Settings
        ' menu, and the shortcut check is repeated.
        If privilage = "Super Administrator" Then
            SettingsToolStripMenuItem.Visible = False
            If User.Right_View_ShortCuts = True Then
                ContolPanel.Show()
                ContolPanel.MdiParent = Me
            Else
                ContolPanel.Hide()
            End If

        ElseIf privilage = "jsmith" Then


            ' For the other recognised privilege, every item at every level is hidden first, and
            ' only the setup and administration items below are shown again. An exception during
            ' the walk is swallowed, and items already hidden stay hidden.
            Try
                For Each it As ToolStripMenuItem In MenuStrip1.Items
                    it.Visible = False
                    For Each itm As ToolStripMenuItem In it.DropDown.Items
                        itm.Visible = False
                        For Each itm1 As ToolStripMenuItem In itm.DropDown.Items
                            itm1.Visible = False
                            For Each itm2 As ToolStripMenuItem In itm1.DropDown.Items
                                itm2.Visible = False
                                For Each itm3 As ToolStripMenuItem In itm2.DropDown.Items
                                    itm3.Visible = False
                                Next
                            Next

                        Next
                    Next
                Next
            Catch ex As Exception
            End Try

            ' These items, apart from the later company-setting step, are the only ones this
            ' privilege leaves visible.
            SettingsToolStripMenuItem.Visible = True
            OnlineRegisterationToolStripMenuItem.Visible = True
            CompanyMasterToolStripMenuItem1.Visible = True
            CompanySettingsToolStripMenuItem.Visible = True
            FinancialYearSettiToolStripMenuItem.Visible = True
            AlterDbTablesToolStripMenuItem.Visible = True
            TransferDataToolStripMenuItem.Visible = True
            CreateUserToolStripMenuItem1.Visible = True
            RefreshMenuToolStripMenuItem.Visible = True
            UserStatusToolStripMenuItem.Visible = True
            LoginToolStripMenuItem.Visible = True
            ExitToolStripMenuItem.Visible = True

            ActivatePackageToolStripMenuItem.Visible = True
        Else
            ' Every other privilege value, including an empty one, hides Settings.
            SettingsToolStripMenuItem.Visible = False
        End If

        ' With machine-wise service on, customer modification and AMC visits are both hidden. With
        ' it off, only customer modification is shown again, and AMC Visit keeps whatever
        ' visibility the earlier steps gave it.
        If Machine_Wise_Service() = True Then
            ModifyCustomerToolStripMenuItem.Visible = False
            AMCVisitToolStripMenuItem.Visible = False

        Else
            ModifyCustomerToolStripMenuItem.Visible = True
        End If
        TradingAccountToolStripMenuItem.Visible = False

    End Sub

    Private Sub CreateUserToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateUserToolStripMenuItem1.Click
        UserRights.MdiParent = Me
        ' Location below only takes effect because StartPosition is Manual.
        UserRights.StartPosition = FormStartPosition.Manual
        UserRights.Location = New Point(10, 40)
        UserRights.Show()
    End Sub
    ''' <summary>
    ''' Hides all five levels of MenuStrip1, then shows each item whose Name matches a menu_name row
    ''' for master_form 1. Flag True leaves out rows whose package is 1. Flag False keeps those rows
    ''' but always filters by the user's roles.
    ''' </summary>
    Private Sub ShowMenu(ByVal Flag As Boolean)
        ' Any error, including a failed query, is shown in a message, and the menus stay hidden.
        Try
            For Each x As ToolStripMenuItem In MenuStrip1.Items
                x.Visible = False
                For Each y As ToolStripMenuItem In x.DropDown.Items
                    y.Visible = False
                    For Each z As ToolStripMenuItem In y.DropDown.Items
                        z.Visible = False
                        For Each w As ToolStripMenuItem In z.DropDown.Items
                            w.Visible = False
                            For Each v As ToolStripMenuItem In w.DropDown.Items
                                v.Visible = False
                            Next
                        Next
                    Next
                Next
            Next
            Dim str As String
            If con1.State = ConnectionState.Closed Then con1.Open()
            If Flag = True Then
                ' User -1 skips the user_roles join: with Flag True it gets every master_form 1
                ' row whose package is not 1, whatever roles exist. Any other user sees only the
                ' menus linked to its own user_id in user_roles. User_ID is the copy that Main
                ' took from User.UserID, so both values name the same user.
                If User_ID = -1 Then
                    str = "select menu_name from user_menus m where master_form=1 and package<>1 "
                Else
                    str = "select menu_name from user_menus m inner join user_roles r on r.menu_id=m.menu_id where master_form=1 and package<>1 and user_id=" & Val(User.UserID)
                End If

            Else
                str = "select menu_name from user_menus m inner join user_roles r on r.menu_id=m.menu_id where master_form=1 and user_id=" & Val(User.UserID)
            End If
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(str, con1)
            Dim rd As SqlClient.SqlDataReader
            rd = cmd.ExecuteReader()
            ' Each returned name is compared against the whole tree, ignoring case, so a row
            ' salestoolstripmenuitem matches an item named SalesToolStripMenuItem. Matching covers
            ' the top level and three dropdown levels and only ever sets Visible to True. A parent
            ' therefore stays hidden unless its own name is also returned.
            Do While rd.Read
                For Each it As ToolStripMenuItem In MenuStrip1.Items
                    If it.Name.ToUpper = UCase(rd(0)) Then
                        it.Visible = True
                    End If
                    For Each itm As ToolStripMenuItem In it.DropDown.Items
                        If itm.Name.ToUpper = UCase(rd(0)) Then
                            itm.Visible = True
                        End If

                        For Each itm1 As ToolStripMenuItem In itm.DropDown.Items
                            If itm1.Name.ToUpper = UCase(rd(0)) Then
                                itm1.Visible = True
                            End If

                            For Each itm2 As ToolStripMenuItem In itm1.DropDown.Items
                                If itm2.Name.ToUpper = UCase(rd(0)) Then
                                    itm2.Visible = True
                                End If
                            Next
                        Next
                    Next
                Next
            Loop
            rd.Close()
            con1.Close()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Makes every item visible across five levels. Like the other walks, it expects only
    ''' ToolStripMenuItem entries.
    ''' </summary>
    Private Sub Showall()

        For Each it As ToolStripMenuItem In MenuStrip1.Items
            it.Visible = True
            For Each itm As ToolStripMenuItem In it.DropDown.Items
                itm.Visible = True
                For Each itm1 As ToolStripMenuItem In itm.DropDown.Items
                    itm1.Visible = True
                    For Each itm2 As ToolStripMenuItem In itm1.DropDown.Items
                        itm2.Visible = True
                        For Each itm3 As ToolStripMenuItem In itm2.DropDown.Items
                            itm3.Visible = True
                        Next
                    Next
                Next
            Next
        Next
    End Sub

    Private Sub RvStampingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RvStampingToolStripMenuItem.Click
        RvStampingRequest.Text = "Rv Stamping"
        RvStampingRequest.MdiParent = Me

        RvStampingRequest.Show()
        RvStampingRequest.Location = New Point(0, 0)
        RvStampingRequest.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Manufactured and dealer stamping share StampingRequest, and TrnType tells the form which
    ''' kind of entry it is. Caption and type are set before Show.
    ''' </summary>
    Private Sub ManufactureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManufactureToolStripMenuItem.Click
        StampingRequest.Text = "ManuFactured Stamping"
        StampingRequest.TrnType = "ManuFact"
        StampingRequest.MdiParent = Me

        StampingRequest.Show()
        StampingRequest.Location = New Point(0, 0)
        StampingRequest.WindowState = FormWindowState.Normal
    End Sub


    ''' <summary>
    ''' The company's package, "FULL PACK" or "STAMPING", as Activation1.selectpackage reads it.
    ''' Nothing when company_master has no row for the company.
    ''' </summary>
    Function SelectPackage() As String
        Dim package As String
        ' No Open call is made here: the command uses the connection from con.dupcon as it is, and
        ' closes that connection after reading.
        Dim cmd As New SqlCommand("Select package from company_master where company=@company ", con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 250).Value = com.fetch_company
        Dim dr As SqlDataReader = cmd.ExecuteReader
        ' With several rows for the company, the last non-null package wins. Null values are
        ' skipped, so a result with only nulls returns Nothing.
        While dr.Read
            If Not IsDBNull(dr(0)) Then package = dr(0)
        End While
        dr.Close()
        cmd.Connection.Close()
        Return package
    End Function
    ''' <summary>
    ''' The company settings CompanySettings edits. With several company rows the last one read
    ''' wins; on error the message is shown and False is returned.
    ''' </summary>
    Public Function Machine_Wise_Service() As Boolean
        Return CompanySetting("Machine_Wise_Service")
    End Function
    Function IsEngineerWise() As Boolean
        Return CompanySetting("mf_engineer_wise")
    End Function
    Function Purch_Without_Meslno() As Boolean
        Return CompanySetting("Purch_Without_slno")
    End Function
    ''' <summary>
    ''' Reads one column from companymaster and converts each value implicitly to Boolean. No rows
    ''' gives False, and a null value fails the conversion and lands in the Catch. The column name
    ''' becomes part of the SQL text, so callers pass fixed column names only.
    ''' </summary>
    Private Function CompanySetting(ByVal column As String) As Boolean
        Try
            Dim cmd As New SqlCommand("select " & column & " from companymaster ", con.sqlcon)
            Dim setting As Boolean
            Dim read As SqlDataReader = cmd.ExecuteReader
            While read.Read
                setting = read(0)
            End While
            read.Close()
            cmd.Connection.Close()
            Return setting
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Activation1.Update_Admin_Menus_By_Package on the caller's transaction: every menu outside
    ''' ids 1 to 10 gets package 0 and user -1 gets the shortcut view.
    ''' </summary>
    Function Update_Admin_Menus_By_Package(ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        ' The menus update runs before the users update. The returned value is the rows affected
        ' by the second update, for example 1 when a user with id -1 exists and 0 otherwise.
        Dim cmd As New SqlCommand("UPDATE USER_MENUS SET package = 0 WHERE   (menu_id not IN (1,2,3,4,5,6,7,8,9,10 ))", con1, trans)
        Dim cmd1 As New SqlCommand("UPDATE USERs SET view_shortcut=1 WHERE userid=-1", con1, trans)
        cmd.ExecuteNonQuery()
        Return cmd1.ExecuteNonQuery()
    End Function

    Private Sub ActivatePackageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivatePackageToolStripMenuItem.Click
        Activation1.MdiParent = Me
        Activation1.Show()
        Activation1.Location = New Point(0, 0)
    End Sub

    ''' <summary>
    ''' Old-customer, AMC and service entries share the OldCustomerEntry default instance and differ
    ''' only in caption and CustType. CustType is set after Show, so the form's load code runs
    ''' before it.
    ''' </summary>
    Private Sub MachineWiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MachineWiseToolStripMenuItem.Click
        OldCustomerEntry.Text = "Old Customer Entry"
        OldCustomerEntry.Show()
        OldCustomerEntry.CustType = "Old customer"
        OldCustomerEntry.MdiParent = Me
        OldCustomerEntry.Location = New Point(0, 0)
        OldCustomerEntry.WindowState = FormWindowState.Normal
    End Sub

    Private Sub CustomerWiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerWiseToolStripMenuItem.Click
        customersearching.Show()
        customersearching.MdiParent = Me
        customersearching.Location = New Point(0, 0)
        customersearching.WindowState = FormWindowState.Normal
    End Sub

    Private Sub AmcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmcToolStripMenuItem.Click
        OldCustomerEntry.Text = "Amc Customer Stamping Details"
        OldCustomerEntry.Show()
        OldCustomerEntry.CustType = "Amc"
        OldCustomerEntry.MdiParent = Me
        OldCustomerEntry.Location = New Point(0, 0)
        OldCustomerEntry.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ServiceToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceToolStripMenuItem1.Click
        OldCustomerEntry.Text = "Service Customer Stamping Details"
        OldCustomerEntry.Show()
        OldCustomerEntry.CustType = "Service"
        OldCustomerEntry.MdiParent = Me
        OldCustomerEntry.Location = New Point(0, 0)
        OldCustomerEntry.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Sets TrnType on the same default instance as the manufactured entry, so if that window is
    ''' already open it is reused instead of a second one being opened.
    ''' </summary>
    Private Sub DealerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DealerToolStripMenuItem.Click
        StampingRequest.Text = "Dealer Stamping"
        StampingRequest.TrnType = "Dealer"
        StampingRequest.MdiParent = Me

        StampingRequest.Show()
        StampingRequest.Location = New Point(0, 0)
        StampingRequest.WindowState = FormWindowState.Normal
    End Sub

    Private Sub AMCVisitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AMCVisitToolStripMenuItem.Click
        AmcVisitingReport.MdiParent = Me
        AmcVisitingReport.Show()
        AmcVisitingReport.Location = New Point(0, 0)
        AmcVisitingReport.WindowState = FormWindowState.Normal
    End Sub

    Private Sub StockByPurchaseReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockByPurchaseReportToolStripMenuItem.Click
        stampeditemsreport.MdiParent = Me
        stampeditemsreport.Show()
        stampeditemsreport.Location = New Point(0, 0)
        stampeditemsreport.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Main hides TradingAccount for every user, so this handler fires only if something shows the
    ''' item again later.
    ''' </summary>
    Private Sub TradingAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TradingAccountToolStripMenuItem.Click
        TradingAcc.MdiParent = Me
        TradingAcc.Show()
        TradingAcc.Location = New Point(0, 0)
        TradingAcc.WindowState = FormWindowState.Normal
    End Sub

End Class
