Imports System.Reflection

''' <summary>
''' Administration and settings: users and rights, the shortcut panel, company master,
''' financial years, Transfer Data, Alter Db Tables, the Form1 database compare and ModifyDatabase3,
''' each on a company of this run registered, selected and signed into from the program's start.
''' </summary>
<Collection("program")>
Public Class AdminTests
    ''' <summary>A click on a grid row, which picks it in these forms.</summary>
    Private Shared Sub ClickRow(dgv As DataGridView, row As Integer)
        ' OnCellClick is protected, so it is called through reflection. That raises the grid's
        ' CellClick handlers as a real click would. The column index is always 1, so any handler
        ' that reads the column sees 1.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, New Object() {New DataGridViewCellEventArgs(1, row)})
    End Sub

    <Fact>
    Public Sub StaffUserIsCreatedWithRightsAndSeesOnlyTheGrantedMenus()
        Ui.Run(Sub()
                   SignInTo("ADMSTAFF")
                   Ui.ClearMessages()
                   ' The user rights form is opened through its menu item, as a user would open
                   ' it, rather than being shown directly.
                   F.master1.CreateUserToolStripMenuItem1.PerformClick()
                   With F.UserRights
                       .txtUserName.Text = "STAFF1" : .txtPassword.Text = "pw1" : .chkTrnAdd.Checked = True
                       For Each row As DataGridViewRow In .dgvMenus.Rows
                           ' Each row's column 1 holds a menu_id, which is looked up among
                           ' master_form=1 menus. Appending "" turns a null or DBNull result into
                           ' an empty string, so the comparison below never fails on a missing
                           ' name.
                           Dim name = Scalar("select menu_name from user_menus where master_form=1 and menu_id=@p0", row.Cells(1).Value) & ""
                           ' Only these two menus are ticked in column 0. The checks after sign-in
                           ' expect exactly these two to be shown, and user_roles to hold two rows
                           ' for the user.
                           If name = "ToolStripMenuItem1" Or name = "ToolStripMenuItem2" Then row.Cells(0).Value = True
                       Next
                       .btnSave.PerformClick()
                       Assert.Contains("User saved successfully", Ui.Messages)
                       ' The same name is entered again in lower case. The duplicate message shows
                       ' that the check ignores case, and the count of upper(username) rows below
                       ' confirms that no second user was saved.
                       .txtUserName.Text = "staff1" : .txtPassword.Text = "x"
                       .btnSave.PerformClick()
                       Assert.Contains("User name already exists", Ui.Messages)
                       .Close()
                   End With
                   ' Signs in again as the new user with the saved password, so the menus seen are
                   ' the ones granted to STAFF1.
                   SelectAndSignIn("ADMSTAFF" & Stamp, "STAFF1", "pw1")
                   F.master.rb1.Checked = True
                   F.master.btngo.PerformClick()
                   Assert.True(F.master1.ToolStripMenuItem1.Available)
                   Assert.True(F.master1.ToolStripMenuItem2.Available)
                   ' Available is checked instead of Visible because ToolStripItem.Visible is
                   ' False whenever the owning strip is not on screen. Available gives the item's
                   ' own shown or hidden state.
                   Assert.False(F.master1.PurchaseToolStripMenuItem.Available)
                   Assert.False(F.master1.StampingToolStripMenuItem.Available)
                   Assert.False(F.master1.UserStatusToolStripMenuItem.Available)
               End Sub)
        ' These checks run after the UI work has returned and read the saved rows straight from
        ' the database.
        Dim id = CInt(Scalar("select userid from users where username='STAFF1'"))
        Assert.Equal(1, CInt(Scalar("select count(*) from users where upper(username)='STAFF1'")))
        ' There is one user_roles row per menu ticked above, hence 2.
        Assert.Equal(2, CInt(Scalar("select count(*) from user_roles where user_id=@p0", id)))
        ' The new user's active LOGIN row (STATUS=0) carries the role Staff.
        Assert.Equal("Staff", Scalar("select role from LOGIN where USERNAME='STAFF1' and STATUS=0"))
    End Sub

    <Fact>
    Public Sub ShortcutPanelOpensTheFormItsButtonNames()
        Ui.Run(Sub()
                   SignInTo("ADMPANEL")
                   ' The shortcut panel is expected to be open right after sign-in, with no menu
                   ' clicked.
                   Assert.True(F.ContolPanel.Visible)
                   Assert.True(F.ContolPanel.btnStock.Enabled)
                   F.ContolPanel.btnStock.PerformClick()
                   ' The button works if a StockReport is found among master1's MDI children.
                   Assert.Contains(F.master1.MdiChildren, Function(c) TypeOf c Is evleto.StockReport)
               End Sub)
    End Sub

    ''' <summary>A Stamping package company whose database has no company master row yet, as an older one.</summary>
    <Fact>
    Public Sub CompanyMasterIsEnteredWithTheRegisteredPackageAndModified()
        Ui.Run(Sub()
                   ' fullPack:=False registers the company with the package that the check below
                   ' reads back as STAMPING.
                   Register("ADMCM" & Stamp, fullPack:=False)
                   SignInTo("ADMCM")
                   ' Removing every company_master row leaves the form with nothing saved, so the
                   ' first save below inserts a row.
                   Exec("delete from company_master")
                   Ui.ClearMessages()
                   F.master1.CompanyMasterToolStripMenuItem1.PerformClick()
                   With F.technocompanyregisteration
                       ' The company name is filled in from the registration before anything is
                       ' typed.
                       Assert.Equal("ADMCM" & Stamp, .txtcompany.Text)
                       .txtregaddress.Text = "1 MAIN ROAD" : .txtregphone.Text = "0481111" : .txttin.Text = "TIN42"
                       ' Nothing goes to the first column and the terms text to the second. This
                       ' gives the single terms_and_conditions row counted below.
                       .dgvterms.Rows.Add(Nothing, "Goods once sold are not taken back")
                       .btnSave.PerformClick()
                       Assert.Contains("Company details saved successfully", Ui.Messages)
                       ' The form keeps the saved values, so the next save acts on the same
                       ' record.
                       Assert.Equal("0481111", .txtregphone.Text)
                       .txtregphone.Text = "0481222"
                       ' No message is checked for this second save. The final count of 1 row with
                       ' phone 0481222 shows that it modified the row instead of adding another.
                       .btnSave.PerformClick()
                       .Close()
                   End With
               End Sub)
        Assert.Equal(1, CInt(Scalar("select count(*) from company_master")))
        Assert.Equal("STAMPING", Scalar("select package from company_master where status=0"))
        Assert.Equal("TIN42", Scalar("select tin from company_master where status=0"))
        Assert.Equal("0481222", Scalar("select regphone from company_master where status=0"))
        Assert.Equal(1, CInt(Scalar("select count(*) from terms_and_conditions where status=0")))
    End Sub

    <Fact>
    Public Sub FinancialYearIsAddedAndMadeCurrent()
        Ui.Run(Sub()
                   SignInTo("ADMFY")
                   Ui.ClearMessages()
                   F.master1.FinancialYearSettiToolStripMenuItem.PerformClick()
                   With F.Financialyear_settings
                       ' From and To are the same day, which the form refuses before saving
                       ' anything.
                       .dtpFrom.Value = New Date(2030, 4, 1)
                       .dtpTo.Value = New Date(2030, 4, 1)
                       .btnAdd.PerformClick()
                       Assert.Contains("Please select a valid financial year", Ui.Messages)
                       .dtpTo.Value = New Date(2031, 3, 31)
                       .btnAdd.PerformClick()
                       ' The same year is added twice. The first add saves it and the second must
                       ' be refused as a duplicate.
                       .btnAdd.PerformClick()
                       Assert.Contains("Financial year already exists", Ui.Messages)
                       ' This finds the grid row whose column 1 date is 1 April 2030 and clicks
                       ' it, so btnSetCurrent acts on that year. First throws if the added year is
                       ' not listed.
                       ClickRow(.dgv, .dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) CDate(r.Cells(1).Value) = New Date(2030, 4, 1)).Index)
                       .btnSetCurrent.PerformClick()
                       .Close()
                   End With
               End Sub)
        ' Exactly one row exists for the year, so the refused adds saved nothing.
        Assert.Equal(1, CInt(Scalar("select count(*) from financialyearsettings where fyear='2030-04-01' and tyear='2031-03-31'")))
        ' state=1 marks the current year, and it must be the one just added.
        Assert.Equal(New Date(2030, 4, 1), CDate(Scalar("select fyear from financialyearsettings where state=1")))
    End Sub

    <Fact>
    Public Sub TransferDataCarriesTheSettingsIntoTheNewCompany()
        Ui.Run(Sub()
                   Dim old = "ADMOLD" & Stamp
                   Register(old)
                   ' The other company's settings are changed directly in its own database, giving
                   ' values that the new company cannot have by default.
                   ExecOn(Con(old), "update companymaster set PrintName='OLD PRINT',form8invoicestart=77,one_inv='YES'")
                   SignInTo("ADMNEW")
                   Ui.ClearMessages()
                   F.master1.TransferDataToolStripMenuItem.PerformClick()
                   ' The source company is picked by its full registered name, Stamp included.
                   F.CompanySettingsInNewFinancialYear.cbocompany.SelectedItem = old
                   F.CompanySettingsInNewFinancialYear.btnTransfer.PerformClick()
                   Assert.Contains("Settings transferred successfully", Ui.Messages)
                   F.CompanySettingsInNewFinancialYear.Close()
               End Sub)
        ' The values now read from the signed-in company's active companymaster row are the ones
        ' set on the old company.
        Assert.Equal("OLD PRINT", Scalar("select PrintName from companymaster where status=0"))
        Assert.Equal(77L, CLng(Scalar("select form8invoicestart from companymaster where status=0")))
        Assert.Equal("YES", Scalar("select one_inv from companymaster where status=0"))
    End Sub

    ''' <summary>An older company database: no NEWCONNECTION column, no terms table.</summary>
    <Fact>
    Public Sub AlterDbTablesAddsTheMissingColumns()
        Ui.Run(Sub()
                   SignInTo("ADMALT")
                   ' Both statements run before the menu opens, so the form works on the schema as
                   ' changed here.
                   Exec("alter table COMPANYMASTER drop column NEWCONNECTION", "drop table terms_and_conditions")
                   F.master1.AlterDbTablesToolStripMenuItem.PerformClick()
                   F.AlterTable.btnAlter.PerformClick()
                   Dim log = F.AlterTable.lstResult.Items.Cast(Of String)().ToList()
                   Assert.Contains("COMPANYMASTER.NEWCONNECTION : added", log)
                   Assert.Contains("terms_and_conditions created", log)
                   ' A column that is already present is listed as up to date. The log therefore
                   ' covers unchanged columns as well as added ones.
                   Assert.Contains("COMPANYMASTER.onlinecon : up to date", log)
                   F.AlterTable.Close()
               End Sub)
        Assert.Equal(1, CInt(Scalar("select count(*) from information_schema.columns where upper(table_name)='COMPANYMASTER' and upper(column_name)='NEWCONNECTION'")))
        ' The count query fails unless the table exists again, and 0 shows it was created empty.
        Assert.Equal(0, CInt(Scalar("select count(*) from terms_and_conditions")))
    End Sub

    ''' <summary>Form1 (opened by no menu) compares two database files and copies what the second lacks.</summary>
    <Fact>
    Public Sub Form1ListsTheMissingTableAndColumnAndCopiesThem()
        ' The paths typed into Form1 below point into DbDir, so the folder must exist first.
        IO.Directory.CreateDirectory(DbDir)
        Dim a = "CMPA" & Stamp, b = "CMPB" & Stamp
        ' A has an extra table, and an extra column in the shared table, compared with B. This is
        ' exactly the difference the form should list.
        ExecOn(Con(a), "CREATE TABLE T_ITEMS(id int, itemname varchar(50))", "CREATE TABLE T_EXTRA(qty numeric(10,2))")
        ExecOn(Con(b), "CREATE TABLE T_ITEMS(id int)")
        Ui.Run(Sub()
                   F.Form1.Show()
                   With F.Form1
                       .txtdbpath.Text = DbDir & "\" & a & ".mdf"
                       .txtddbpath.Text = DbDir & "\" & b & ".mdf"
                       ' In table mode the list shows tables of the first database missing from
                       ' the second.
                       .rbTable.Checked = True
                       .ButtonX1.PerformClick()
                       Assert.Contains("T_EXTRA", .lst3.Items.Cast(Of String)())
                       ' ButtonX4 copies what is listed into the second database. The check after
                       ' the run finds T_EXTRA in B.
                       .ButtonX4.PerformClick()
                       .rbColumn.Checked = True
                       .ButtonX1.PerformClick()
                       ' In column mode the form names the table it compared. ToUpper keeps the
                       ' check independent of the case it shows.
                       Assert.Equal("T_ITEMS", .txtTbl.Text.ToUpper)
                       Assert.Contains("ITEMNAME", .lst3.Items.Cast(Of String)())
                       .ButtonX4.PerformClick()
                       ' After copying, the list is cleared.
                       Assert.Equal(0, .lst3.Items.Count)
                       .Close()
                   End With
               End Sub)
        ' The select only succeeds if T_EXTRA now exists in B. A count of 0 shows that the
        ' structure was copied but no rows were.
        Assert.Equal(0, CInt(ScalarOn(Con(b), "select count(*) from T_EXTRA")))
        Assert.Equal(1, CInt(ScalarOn(Con(b), "select count(*) from information_schema.columns where upper(table_name)='T_ITEMS' and upper(column_name)='ITEMNAME'")))
    End Sub

    ''' <summary>A company database brought from another machine is bound to this one from the registration screen.</summary>
    <Fact>
    Public Sub ModifyDatabase3BindsTheCompanyToThisMachine()
        Dim company = "ADMMOVE" & Stamp
        Ui.Run(Sub()
                   Register(company)
                   ' Giving the active dbpath row another machine's id makes the company look as
                   ' if it had been moved here from elsewhere.
                   ExecOn(Database3, "update dbpath set macid='OTHERMACHINE' where company='" & company & "' and status=0")
                   ' The registration server's record names the dealer and executive.
                   ExecOn(CineView, "update RegTable set distributertype='DEALER',username='SALESMAN' where Company='" & company & "'")
                   Ui.ClearMessages()
                   ' Both selection forms are shown before Apply, as they are when the program
                   ' starts.
                   F.selectcom_name.Show()
                   F.SelectCompany.Show()
                   F.SelectCompany.cmbcompany.Text = company
                   F.SelectCompany.btnapply.PerformClick()
                   ' With the foreign machine id, Apply refuses the company.
                   Assert.Contains("This company is not registered on this system", Ui.Messages)
                   ' The ModifyDatabase3 form is reached through the registration screen's button.
                   F.companyregistrationmaster.btnModifyDb3.PerformClick()
                   With F.ModifyDatabase3
                       .txtcompany.Text = company
                       .txtdbpath.Text = DbDir
                       .btnSearch.PerformClick()
                       ' Search must fill the user id from the company name and folder before
                       ' Submit can bind the company.
                       Assert.NotEqual("", .txtUid.Text)
                       .bntsubmit.PerformClick()
                       Assert.Contains("Inserted successfully", Ui.Messages)
                       .Close()
                   End With
                   Ui.ClearMessages()
                   ' Apply is pressed again with the same company. This time it passes and the
                   ' login form opens.
                   F.SelectCompany.btnapply.PerformClick()
                   Assert.DoesNotContain("This company is not registered on this system", Ui.Messages)
                   Assert.True(F.login.Visible)
               End Sub)
        ' Binding replaces the machine id on the one active row instead of adding a second row.
        Assert.Equal(1, CInt(ScalarOn(Database3, "select count(*) from dbpath where company=@p0 and status=0", company)))
        Assert.NotEqual("OTHERMACHINE", ScalarOn(Database3, "select macid from dbpath where company=@p0 and status=0", company))
    End Sub
End Class
