' Registers service complaints on a Windows form. The register button checks the entered customer,
' machine and complaint fields, rejects duplicates against the database, and saves through helper
' objects before optionally printing and resetting the form. Two radio buttons switch between
' typing a new customer by hand and picking an existing one through search boxes. Those search
' boxes' text-change handlers reload the grid and send the user back to the login form on any
' error. Keyboard handlers move Enter forward and Escape backward through the entry fields. Two
' functions fill and adjust a printcomplaint table: the first opens and closes its own connection,
' and the second runs inside a caller's transaction.
Imports System.Data.SqlClient
Partial Public Class complaintregisterOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties printcomplaint, then inserts one row built from the arguments, so afterwards the
    ''' table holds only this complaint. Returns the insert's affected-row count, 1 on success. The
    ''' truncate and the insert are separate commands with no transaction, so a failed insert leaves
    ''' the table empty.
    ''' </summary>
    Function insertprintcomplaint(ByVal name As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal scharge As Double, ByVal complaint As String, ByVal amcdate As Date, ByVal Sparecost As Double, ByVal Incentive As Double) As Integer
        Dim u As Integer
        Dim cmd1 As SqlCommand
        Dim query As String = "truncate table printcomplaint"
        cmd1 = New SqlCommand(query, con.sqlcon())
        ' Each command opens the connection only if it is closed and closes it right after
        ' running, so no connection stays open between calls.
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        cmd1.ExecuteNonQuery()
        con.sqlcon.Close()

        u = 0
        Dim cmd As SqlCommand
        ' The column list and the VALUES list must stay in the same order; the values are then
        ' bound to the placeholders by parameter name.
        cmd = New SqlCommand("INSERT INTO printcomplaint (custname, custadr, place, phone, company, model, meslno, scharge, complaint,amcdate,sparecost,Incentive) VALUES(@custname, @custadr, @place, @phone, @company, @model, @meslno, @scharge, @complaint,@amcdate,@sparecost,@Incentive)", con.sqlcon())
        cmd.Parameters.Add("@custname", SqlDbType.VarChar, 300).Value = name
        cmd.Parameters.Add("@custadr", SqlDbType.VarChar, 2000).Value = address
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 300).Value = place
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 300).Value = phone
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        cmd.Parameters.Add("@scharge", SqlDbType.Money, 300).Value = scharge
        cmd.Parameters.Add("@complaint", SqlDbType.VarChar, 300).Value = complaint
        cmd.Parameters.Add("@amcdate", SqlDbType.DateTime, 8).Value = amcdate
        cmd.Parameters.Add("@Sparecost", SqlDbType.Money, 300).Value = Sparecost
        cmd.Parameters.Add("@Incentive", SqlDbType.Money, 300).Value = Incentive

        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        ' ExecuteNonQuery returns the number of rows inserted; a database error raises a
        ' SqlException to the caller instead of returning 0.
        u = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        insertprintcomplaint = u
    End Function


    ''' <summary>
    ''' Changes only the service charge, spare cost and incentive of printcomplaint rows whose seven
    ''' customer and machine text columns all equal the arguments. Returns how many rows changed, or
    ''' 0 when none match. Runs on the caller's connection and transaction and opens, commits and
    ''' closes nothing itself, so the caller must pass an open connection and the transaction that
    ''' belongs to it.
    ''' </summary>
    Function updateprintcomplaint(ByVal name As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal scharge As Double, ByVal amcdate As Date, ByVal sparecost As Double, ByVal Incentive As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim u As Integer = 0
        Dim cmd As SqlCommand
        cmd = New SqlCommand("update  printcomplaint set scharge=@scharge ,sparecost=@sparecost,Incentive=@Incentive where custname=@custname and custadr=@custadr and place=@place and phone=@phone and company=@company and model=@model and meslno=@meslno ", con1, trans)
        cmd.Parameters.Add("@custname", SqlDbType.VarChar, 300).Value = name
        cmd.Parameters.Add("@custadr", SqlDbType.VarChar, 2000).Value = address
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 300).Value = place
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 300).Value = phone
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        cmd.Parameters.Add("@scharge", SqlDbType.Money, 300).Value = scharge
        cmd.Parameters.Add("@incentive", SqlDbType.Money, 300).Value = Incentive
        cmd.Parameters.Add("@sparecost", SqlDbType.Money, 300).Value = sparecost
        cmd.Parameters.Add("@amcdate", SqlDbType.DateTime, 8).Value = amcdate
        u = cmd.ExecuteNonQuery()
        updateprintcomplaint = u
    End Function


    ''' <summary>
    ''' Validates the form, checks rights and duplicates, inserts the complaint, then offers
    ''' printing. Every early exit leaves the fields as they are, except a No at the confirmation,
    ''' which clears them.
    ''' </summary>
    Private Sub Btnregister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnregister.Click

        Try
            ' Users without the add right are stopped before any field is checked.
            If User.Right_To_Add_Trn <> True Then
                MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' Fields are checked top to bottom, and only the first empty one is reported and
            ' focused; the address is the one entry field that is not required.
            If txtcnamem.Text.Trim() = "" Then
                MsgBox("Please enter customer name", MsgBoxStyle.Information, "Customer")
                txtcnamem.Focus()
            ElseIf txtplace.Text.Trim() = "" Then
                MsgBox("Please enter customer place", MsgBoxStyle.Information, "Place")
                txtplace.Focus()
            ElseIf txtphone.Text.Trim() = "" Or IsNumeric(txtphone.Text.Trim()) = False Then
                MsgBox("Please enter customer phone", MsgBoxStyle.Information, "Phone")
                txtphone.Clear()
                txtphone.Focus()
            ElseIf txtcompanym.Text.Trim() = "" Then
                MsgBox("Please enter company", MsgBoxStyle.Information, "Company")
                txtcompanym.Focus()
            ElseIf txtmodelm.Text.Trim() = "" Then
                MsgBox("Please enter model", MsgBoxStyle.Information, "Model")
                txtmodelm.Focus()
            ElseIf txtslnom.Text.Trim() = "" Then
                MsgBox("Please enter machine slno", MsgBoxStyle.Information, "Machine Slno")
                txtslnom.Focus()
            ElseIf txtcomplaint.Text.Trim = "" Then
                MsgBox("Please enter complaint", MsgBoxStyle.Information, "Complaint")
                txtcomplaint.Focus()
            ElseIf txtComplaintRegno.Text.Trim = "" Then
                MsgBox("Please enter complaint Number", MsgBoxStyle.Information, "Complaint")
                txtComplaintRegno.Focus()
            Else
                Dim servicestatus As String
                ' An empty customer ID is stored as a dash rather than left blank.
                If txtSCustID.Text = "" Then txtSCustID.Text = "-"
                ' Only in new-customer mode is the name and place pair checked against existing
                ' customers, so an existing customer cannot be registered a second time as new.
                If Rbnew.Checked = True Then
                    Dim checkcustname As String
                    checkcustname = cs.check_nameplacecombination(txtcnamem.Text.ToUpper.Trim, txtplace.Text.ToUpper.Trim)
                    If checkcustname = "exist" Then
                        MsgBox("This Customer  already exist", MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                End If
                Dim Dc As String
                ' The number is uppercased here the same way it is saved below, because the
                ' duplicate check compares strings exactly.
                Dc = checkdupicatecomplaintno(txtComplaintRegno.Text.Trim.ToUpper)

                If Dc = "exist" Then
                    MsgBox("This complaint no already exist in the database", MsgBoxStyle.OkOnly)
                    txtComplaintRegno.Text = ""
                    txtComplaintRegno.Focus()
                    Exit Sub
                End If

                Dim check As String
                ' Company and model must already be in the machine master. If they are not, that
                ' form opens prefilled with both values and registration stops, so the user can
                ' add the machine and press register again.
                check = checkmachinedetails(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper)
                If check <> "exist" Then
                    MsgBox("This machine not in the machine master", MsgBoxStyle.OkOnly)
                    machinemaster.Show()
                    machinemaster.txtcompany.Text = txtcompanym.Text.Trim.ToUpper
                    machinemaster.txtmodel.Text = txtmodelm.Text.Trim.ToUpper
                    Exit Sub
                End If

                ' Month 5, for example, falls in the 4 to 6 range and gives B Quarter.
                Dim Month As Integer = dtpdate.Value.Month
                If Month >= 1 And Month <= 3 Then
                    servicestatus = "A Quarter"
                ElseIf Month >= 4 And Month <= 6 Then
                    servicestatus = "B Quarter"
                ElseIf Month >= 7 And Month <= 9 Then
                    servicestatus = "C Quarter"
                Else
                    servicestatus = "D Quarter"
                End If
                Dim result As Integer
                ' Answering No here clears the form without saving anything.
                If MsgBox("Are you sure to register this complaint", MsgBoxStyle.YesNo, "Proceed") = MsgBoxResult.Yes Then
                    ' usertype records which mode, new or old, the complaint was entered in.
                    Dim usertype As String
                    If Rbnew.Checked = True Then
                        usertype = "new"
                    End If

                    If rbold.Checked = True Then
                        usertype = "old"
                    End If

                    ' The complaint number is passed twice, as the first and the fifteenth
                    ' argument. The date is sent as a short date string in the current culture.
                    ' Name, company, model, serial, place and complaint text are uppercased, while
                    ' address, phone, AMC date, spare flag and service status go as typed.
                    result = com.insertcomplaintrecords(txtComplaintRegno.Text.Trim.ToUpper, dtpdate.Value.ToShortDateString.Trim, txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, txtcnamem.Text.Trim.ToUpper, txtaddress.Text.Trim, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, txtcomplaint.Text.Trim.ToUpper, txtamcdate.Text.Trim, txtwithspare.Text.Trim, txtservicestatus.Text.Trim, usertype, txtComplaintRegno.Text.ToUpper.Trim, txtSCustID.Text.Trim.ToUpper)
                    ' Only exactly one inserted record counts as success. Any other count shows
                    ' Failed and keeps the fields, so the user can try again.
                    If result = 1 Then
                        ' The visiting-status update runs only after the insert has succeeded.
                        updateamcvisitingstatus(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim, txtslnom.Text.Trim)
                        MsgBox("Complaint Registered", MsgBoxStyle.Information, "Registered")

                        ' Both answers reload and clear the form; Yes prints the entry first.
                        If MsgBox("Do you want to Print?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            complaintregister_Load(sender, e)
                            allclear()
                            Exit Sub
                        Else
                            PrintEntry()
                            complaintregister_Load(sender, e)
                            allclear()
                            Exit Sub
                        End If

                    Else
                        MsgBox("Failed", MsgBoxStyle.Information, "Failed")
                    End If
                Else
                    allclear()
                    Exit Sub
                End If
            End If
        Catch ex As SqlException
            ' Only database errors are caught here; any other exception propagates out of the
            ' handler.
            MsgBox("Complaint not registered: " & ex.Message, MsgBoxStyle.Critical, "Failed")
        End Try
    End Sub
    ''' <summary>
    ''' Maps a month number to a quarter label using the same ranges as the register handler: 10
    ''' gives D Quarter. Values below 1 match no branch and return Nothing, and anything above 9,
    ''' even beyond 12, gives D Quarter.
    ''' </summary>
    Function StamQuarter(ByVal std As Integer) As String
        If std >= 1 And std <= 3 Then
            StamQuarter = "A Quarter"
        ElseIf std > 3 And std <= 6 Then
            StamQuarter = "B Quarter"
        ElseIf std > 6 And std <= 9 Then
            StamQuarter = "C Quarter"
        ElseIf std > 9 Then
            StamQuarter = "D Quarter"
        End If
    End Function
    ''' <summary>
    ''' Resets the search boxes, grid and entry fields after a save or a cancel. The complaint
    ''' number, customer ID and all-customer search boxes keep their text.
    ''' </summary>
    Sub allclear()
        txtcname.Clear()
        txtmodel.Clear()
        txtcom.Clear()
        txtslno.Clear()
        dgv.Rows.Clear()
        txtcnamem.Clear()
        txtplace.Clear()
        txtphone.Clear()
        txtcompanym.Clear()
        txtmodelm.Clear()
        txtslnom.Clear()
        txtcomplaint.Clear()
        txtaddress.Clear()
        txtSearch.Clear()
    End Sub

    ''' <summary>
    ''' Enter moves to the next field in form order: name, address, place, phone, company, model,
    ''' serial, complaint, then the register button. In the following handlers, Escape steps back
    ''' one field.
    ''' </summary>
    Private Sub txtcnamem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcnamem.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtaddress.Focus()
        End If
    End Sub

    Private Sub txtplace_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtplace.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtphone.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtaddress.Focus()
        End If
    End Sub

    Private Sub txtphone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtphone.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcompanym.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtplace.Focus()
        End If
    End Sub

    Private Sub txtcompanym_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcompanym.KeyDown
        If e.KeyCode = Keys.Enter Then
            AutoCompleteModel()
            txtmodelm.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtphone.Focus()
        End If
    End Sub

    Private Sub txtmodelm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmodelm.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtslnom.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtcompanym.Focus()
        End If
    End Sub

    Private Sub txtslnom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtslnom.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcomplaint.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtmodelm.Focus()
        End If
    End Sub

    Private Sub txtcom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtmodel.Focus()
        End If
    End Sub

    Private Sub txtmodel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtslno.Focus()
        End If
    End Sub

    Private Sub txtcom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbycompany()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtmodel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbymodel()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' New-customer mode clears and unlocks every entry field for typing. It also disables the
    ''' existing-customer group and collapses and disables the expandable panel, so no customer can
    ''' be picked from a search.
    ''' </summary>
    Private Sub Rbnew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rbnew.CheckedChanged

        If Rbnew.Checked = True Then
            txtcnamem.Clear()
            txtplace.Clear()
            txtphone.Clear()
            txtcompanym.Clear()
            txtmodelm.Clear()
            txtslnom.Clear()
            txtaddress.Clear()
            dgv.Rows.Clear()
            txtcnamem.ReadOnly = False
            txtplace.ReadOnly = False
            txtaddress.ReadOnly = False
            txtphone.ReadOnly = False
            txtcompanym.ReadOnly = False
            txtmodelm.ReadOnly = False
            txtslnom.ReadOnly = False
            GroupBox4.Enabled = False
            txtcnamem.Focus()
            txtSCustID.Enabled = True
            txtSCustID.Clear()
            Label18.Enabled = False
            Label19.Enabled = False
            Label2.Enabled = False
            txtcnameall.ReadOnly = True
            txtcplaceall.ReadOnly = True
            txtcbrandall.ReadOnly = True
            txtcmodelall.ReadOnly = True
            txtcmeslnoall.ReadOnly = True
            txtCustIDAll.Enabled = True
            txtCustIDCmp.Enabled = True
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Existing-customer mode clears and locks the entry fields and enables the search group, panel
    ''' and all-customer search boxes, so details come from a search instead of typing. The address
    ''' is locked here but not cleared.
    ''' </summary>
    Private Sub rbold_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbold.CheckedChanged
        If rbold.Checked = True Then
            GroupBox4.Enabled = True
            dgv.Enabled = True
            txtcnamem.Clear()
            txtplace.Clear()
            txtphone.Clear()
            txtcompanym.Clear()
            txtmodelm.Clear()
            txtslnom.Clear()
            txtcnamem.ReadOnly = True
            txtplace.ReadOnly = True
            txtaddress.ReadOnly = True
            txtphone.ReadOnly = True
            txtcompanym.ReadOnly = True
            txtmodelm.ReadOnly = True
            txtslnom.ReadOnly = True
            txtSCustID.Enabled = True
            txtSCustID.Clear()
            ExpandablePanel1.Enabled = True
            Label18.Enabled = True
            Label19.Enabled = True
            Label2.Enabled = True
            txtcnameall.ReadOnly = False
            txtcplaceall.ReadOnly = False
            txtcbrandall.ReadOnly = False
            txtcmodelall.ReadOnly = False
            txtcmeslnoall.ReadOnly = False

        End If
    End Sub

    ''' <summary>
    ''' Every keystroke reloads the grid filtered by name. Any error closes this form and shows the
    ''' login form, and the other search boxes below follow the same rule.
    ''' </summary>
    Private Sub txtcname_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcname.TextChanged
        Try
            loadbyname()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtcom_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcom.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtmodel.Focus()
        End If
    End Sub

    Private Sub txtmodel_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmodel.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtslno.Focus()
        End If
    End Sub

    Private Sub txtslno_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub

    Private Sub txtcom_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcom.TextChanged
        Try
            loadbycompany()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtmodel_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtmodel.TextChanged
        Try
            loadbymodel()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub


    Private Sub txtcomplaint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcomplaint.KeyDown
        ' Any key in the complaint box enables the register button, so the button becomes usable
        ' once the complaint is being typed.
        Btnregister.Enabled = True
        If e.KeyCode = Keys.Enter Then
            Btnregister.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtslnom.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The three labels act as tabs: each enables one search group (name, company or place),
    ''' disables the other two and focuses its own box.
    ''' </summary>
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click
        GroupBox5.Enabled = False
        GroupBox6.Enabled = True
        GroupBox8.Enabled = False
        txtcname.Focus()
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        GroupBox5.Enabled = True
        GroupBox6.Enabled = False
        GroupBox8.Enabled = False
        txtcom.Focus()
    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click
        GroupBox5.Enabled = False
        GroupBox6.Enabled = False
        GroupBox8.Enabled = True
        txtplacesearch.Focus()
    End Sub

    ''' <summary>
    ''' Place search reloads the grid on each change, with the same fallback to the login form on
    ''' error.
    ''' </summary>
    Private Sub txtplacesearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtplacesearch.TextChanged
        Try
            loadbyplace()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dgviewmachine_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentDoubleClick
    End Sub



    Private Sub dtpstamp_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Btnregister.Focus()
        End If
    End Sub

    Private Sub txtaddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtaddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtplace.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtcnamem.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Serial-number search follows the same reload-or-return-to-login rule.
    ''' </summary>
    Private Sub txtslno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtslno.TextChanged
        Try
            loadbymeslno()

        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub Btnregister_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Btnregister.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtcomplaint.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same tab scheme for the all-customer search: this label selects name, Label2 selects place
    ''' and Label19 selects brand.
    ''' </summary>
    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click
        grpplaceall.Enabled = False
        grpnameall.Enabled = True
        grpbrandall.Enabled = False
        txtcnameall.Focus()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        grpplaceall.Enabled = True
        grpnameall.Enabled = False
        grpbrandall.Enabled = False
        txtcplaceall.Focus()
    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click
        grpplaceall.Enabled = False
        grpnameall.Enabled = False
        grpbrandall.Enabled = True
        txtcbrandall.Focus()


    End Sub


    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub

    ''' <summary>
    ''' Acts only in existing-customer mode. Expanding the panel clears and locks the entry fields
    ''' and disables the search group. Collapsing it clears the entry fields again and restores the
    ''' search group, the grid and the all-customer search boxes.
    ''' </summary>
    Private Sub ExpandablePanel1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExpandablePanel1.SizeChanged
        If ExpandablePanel1.Expanded = True And rbold.Checked = True Then
            txtcnamem.Clear()
            txtplace.Clear()
            txtphone.Clear()
            txtcompanym.Clear()
            txtmodelm.Clear()
            txtslnom.Clear()
            txtcnamem.ReadOnly = True
            txtplace.ReadOnly = True
            txtaddress.ReadOnly = True
            txtphone.ReadOnly = True
            txtcompanym.ReadOnly = True
            txtmodelm.ReadOnly = True
            txtslnom.ReadOnly = True
            GroupBox4.Enabled = False
            txtcnamem.Focus()

        ElseIf ExpandablePanel1.Expanded = False And rbold.Checked = True Then
            GroupBox4.Enabled = True
            dgv.Enabled = True
            txtcnamem.Clear()
            txtplace.Clear()
            txtphone.Clear()
            txtcompanym.Clear()
            txtmodelm.Clear()
            txtslnom.Clear()
            Label18.Enabled = True
            Label19.Enabled = True
            Label2.Enabled = True
            txtcnameall.ReadOnly = False
            txtcplaceall.ReadOnly = False
            txtcbrandall.ReadOnly = False
            txtcmodelall.ReadOnly = False
            txtcmeslnoall.ReadOnly = False

        End If

    End Sub

    ''' <summary>
    ''' Each all-customer search box reloads by its own key on every change; errors close this form
    ''' and show the login form.
    ''' </summary>
    Private Sub txtcnameall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcnameall.TextChanged
        Try
            loadbyallcustomersname()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtcplaceall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcplaceall.TextChanged
        Try
            loadbyallcustomersplace()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtcmodelall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcmodelall.TextChanged
        Try
            loadbyallcustomersbrandmodel()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtcmeslnoall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcmeslnoall.TextChanged
        Try
            loadbyallcustomersbrandmeslno()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtcbrandall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcbrandall.TextChanged
        Try
            loadbyallcustomersbrand()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Reads every receiptno whose status is 0 and compares each one to the argument with
    ''' case-sensitive string equality. Returns "exist" on a match; with no match the result stays
    ''' Nothing, which the caller treats as not existing. Rows with any other status are never
    ''' compared, so a number held only by such rows passes.
    ''' </summary>
    Function checkdupicatecomplaintno(ByVal receiptno As String) As String
        Dim cmd As Data.SqlClient.SqlCommand
        Dim dr As Data.SqlClient.SqlDataReader
        Dim sql As String = "select receiptno from complaint_records where status=0"
        cmd = New SqlCommand(sql, con.sqlcon())
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = cmd.ExecuteReader
        ' The loop keeps reading after a match, but the result can only change from Nothing to
        ' "exist", never back.
        Do While dr.Read
            If receiptno = dr.Item(0).ToString Then
                checkdupicatecomplaintno = "exist"
            Else
            End If
        Loop
        dr.Close()
        con.sqlcon.Close()
    End Function
End Class
