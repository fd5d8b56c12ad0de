Imports System.IO

''' <summary>
''' Start, registration and sign-in: the registration screen builds the company
''' database, Select Company finds it and writes the connection files, login checks LOGIN and opens
''' Trial and master, master opens master1 or master2, Log Out returns to login. Each run uses new
''' company names and a new database folder.
''' </summary>
<Collection("program")>
Public Class StartTests
    <Fact>
    Public Sub RegistrationCreatesTheCompanyDatabaseAndNextLeadsToSelectCompany()
        Ui.Run(Sub()
                   ' The Stamp suffix gives each run a company name not registered before.
                   Dim company = "STREG" & Stamp
                   Ui.ClearMessages()
                   Register(company)
                   Assert.Contains("Online Registration Completed", Ui.Messages)
                   Assert.Equal("Company Details inserted successfully...", F.companyregistrationmaster.lblStatus.Text)
                   Assert.True(F.companyregistrationmaster.btnnext.Enabled)
                   ' Registration is checked across three databases. The dbpath row in Database3
                   ' must point to DbDir, and its uid must link to a DEMO RegTable row in
                   ' CineView. The new company database must hold the company, a SuperAdmin login
                   ' with role Super Administrator and UserID -1, a demo limit of 100 and the
                   ' Kerala state code.
                   Dim db = Con(company)
                   Assert.Equal(DbDir, ScalarOn(Database3, "select dbpath from dbpath where company=@p0 and status=0", company))
                   Dim uid = ScalarOn(Database3, "select uid from dbpath where company=@p0", company)
                   Assert.Equal("DEMO", ScalarOn(CineView, "select SoftType from RegTable where UID=@p0", uid))
                   Assert.Equal(company, ScalarOn(db, "select Company from COMPANYMASTER where status=0"))
                   Assert.Equal("FULL PACK", ScalarOn(db, "select package from company_master where company=@p0", company))
                   Assert.Equal("Super Administrator", ScalarOn(db, "select role from LOGIN where USERNAME='SuperAdmin' and STATUS=0"))
                   Assert.Equal(-1, CInt(ScalarOn(db, "select UserID from USERS where username='SuperAdmin'")))
                   Assert.Equal(100, CInt(ScalarOn(db, "select [limit] from DEMOLIMIT1 where status=0")))
                   Assert.False(CBool(ScalarOn(db, "select status from demotable")))
                   Assert.True(CInt(ScalarOn(db, "select count(*) from USER_MENUS where master_form=1")) > 100)
                   Assert.Equal("32", ScalarOn(db, "select state_code from StateMaster where state='KERALA'"))
                   ' count(*) always yields a row, so NotNull holds whenever the query runs; the
                   ' loop only proves that each listed table was created.
                   For Each t In {"All_Bill_Master", "AMC_DETAILS", "AmcvisitingEntry", "balance_payment", "bank_details", "cash", "cashstatus", "cashtransactionhistory", "Eng_Stock", "MachineID", "Temp_Tbl", "USER_ROLES", "salesmaster", "stockreport"}
                       Assert.NotNull(ScalarOn(db, "select count(*) from " & t))
                   Next
                   ' Next must lead on to Select Company.
                   F.companyregistrationmaster.btnnext.PerformClick()
                   Assert.True(F.SelectCompany.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationRefusesTheSameNameAgainAndAnEmptyField()
        Ui.Run(Sub()
                   Dim company = "STDUP" & Stamp
                   Register(company)
                   Ui.ClearMessages()
                   ' A second registration of the same name must be refused and leave a single
                   ' dbpath row.
                   Register(company)
                   Assert.Contains("Already exist this company !!! Please enter another one", Ui.Messages)
                   Assert.Equal(1, CInt(ScalarOn(Database3, "select count(*) from dbpath where company=@p0", company)))
                   Ui.ClearMessages()
                   ' An empty name must then be refused with its own message.
                   F.companyregistrationmaster.txtcompany.Text = ""
                   F.companyregistrationmaster.bntsubmit.PerformClick()
                   Assert.Contains("Please enter company name", Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationTakesANameTypedWithASpaceAfterIt()
        Ui.Run(Sub()
                   Dim company = "STSPC" & Stamp
                   ' The trailing space must be dropped: the company is stored, and its connection
                   ' found, under the name without it.
                   Register(company & " ")
                   Assert.Equal("Company Details inserted successfully...", F.companyregistrationmaster.lblStatus.Text)
                   Assert.Equal(company, ScalarOn(Con(company), "select Company from COMPANYMASTER where status=0"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SelectCompanyRefusesAnUnknownNameAndOpensLoginForARegisteredOne()
        Ui.Run(Sub()
                   Dim company = "STSEL" & Stamp
                   Register(company)
                   ' login is hidden first, so its Visible state afterwards reflects only what
                   ' Apply did.
                   F.login.Hide()
                   F.selectcom_name.Show()
                   F.SelectCompany.Show()
                   Ui.ClearMessages()
                   F.SelectCompany.cmbcompany.Text = "NOSUCH" & Stamp
                   F.SelectCompany.btnapply.PerformClick()
                   Assert.Contains("This company is not registered. Please enter the registered company name", Ui.Messages)
                   Assert.False(F.login.Visible)
                   ' The name in lower case must still find the registered company, open login and
                   ' write its connection string to both connection files.
                   F.SelectCompany.cmbcompany.Text = company.ToLower
                   F.SelectCompany.btnapply.PerformClick()
                   Assert.True(F.login.Visible)
                   Assert.False(F.SelectCompany.Visible)
                   Assert.Equal(Con(company), File.ReadAllText(Application.StartupPath & "/connectionduplicate.txt"))
                   Assert.Equal(Con(company), File.ReadAllText(Application.StartupPath & "/connectiond.txt"))
               End Sub)
    End Sub

    <Fact>
    Public Sub LoginRefusesAWrongPasswordAndSignsInTheAdministratorWithTrial()
        Ui.Run(Sub()
                   Dim company = "STLOG" & Stamp
                   Register(company)
                   ' Trial is disposed before this sign-in, so the Trial checks below see what
                   ' this login opened.
                   F.Trial.Dispose()
                   Ui.ClearMessages()
                   SelectAndSignIn(company, "SuperAdmin", "wrong")
                   Assert.Contains("Invalid user name or password", Ui.Messages)
                   Assert.True(F.login.Visible)
                   ' Only the password is retyped; the user name from the failed attempt stays in
                   ' place.
                   F.login.Txt_pwd.Text = "1"
                   F.login.btnlogin.PerformClick()
                   Assert.False(F.login.Visible)
                   Assert.True(F.master.Visible)
                   Assert.Equal("Super Administrator", F.login.user)
                   Assert.True(F.Trial.Visible)
                   ' A fresh registration must show 30 days left.
                   Assert.StartsWith("Remaining 30 Days to Expire", F.Trial.lblMsg.Text)
                   F.Trial.btnContinue.PerformClick()
                   Assert.False(F.Trial.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub MachineOpensMaster1AndSparesOpensMaster2()
        Ui.Run(Sub()
                   Dim company = "STMOD" & Stamp
                   Register(company)
                   SelectAndSignIn(company, "SuperAdmin", "1")
                   F.Trial.Hide()
                   ' rb1 then Go must open master1 with the Master and User Status menus and
                   ' without Settings for SuperAdmin.
                   F.master.rb1.Checked = True
                   F.master.btngo.PerformClick()
                   Assert.True(F.master1.Visible)
                   Assert.True(F.master1.MasterToolStripMenuItem.Available)
                   Assert.True(F.master1.UserStatusToolStripMenuItem.Available)
                   Assert.False(F.master1.SettingsToolStripMenuItem.Available)
                   ' rb2 then Go must hide master1 and open master2, showing the user name.
                   F.master.rb2.Checked = True
                   F.master.btngo.PerformClick()
                   Assert.False(F.master1.Visible)
                   Assert.True(F.master2.Visible)
                   Assert.Equal("SuperAdmin", F.master2.lblUser.Text)
                   F.master2.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub EnterOnMachineOpensMaster1AsGoDoes()
        Ui.Run(Sub()
                   Dim company = "STKEY" & Stamp
                   Register(company)
                   SelectAndSignIn(company, "setupadmin", "1")
                   F.Trial.Hide()
                   ' OnKeyDown is protected, so it is called on rb1 through reflection with Enter,
                   ' as a key press would call it.
                   GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(F.master.rb1, {New KeyEventArgs(Keys.Enter)})
                   Assert.True(F.master1.Visible)
                   ' setupadmin gets the opposite menus to SuperAdmin: Settings shown and Master
                   ' hidden.
                   Assert.True(F.master1.SettingsToolStripMenuItem.Available)
                   Assert.False(F.master1.MasterToolStripMenuItem.Available)
                   F.master1.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub LogOutReturnsToLogin()
        Ui.Run(Sub()
                   Dim company = "STOUT" & Stamp
                   Register(company)
                   SelectAndSignIn(company, "SuperAdmin", "1")
                   F.Trial.Hide()
                   F.master.rb1.Checked = True
                   F.master.btngo.PerformClick()
                   Ui.ClearMessages()
                   ' Log Out must raise the end-of-session message, show login with an empty user
                   ' name and hide master.
                   F.master1.LoginToolStripMenuItem.PerformClick()
                   Assert.Contains("This will end your session", Ui.Messages)
                   Assert.True(F.login.Visible)
                   Assert.Equal("", F.login.Txt_user.Text)
                   Assert.False(F.master.Visible)
               End Sub)
    End Sub
End Class
