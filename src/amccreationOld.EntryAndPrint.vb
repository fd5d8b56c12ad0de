' Entry form for a machine and its customer. It fills edit fields from a grid row, moves focus
' between fields with Enter and Escape, checks machine details against stock and customer records,
' and prints one record through a Crystal Reports report. The print path writes a single row into
' the printamc table with insertprintamc and then has amcprint read that table back and send it to
' the printer, so the insert must come first. Database work goes through the shared connections
' con.sqlcon and con1, each opened only when found closed.
Imports System.Data.SqlClient
Partial Public Class amccreationOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the clicked grid row into the edit fields. If column 2 is blank, only the customer ID
    ''' box is unlocked for typing. If CurrentRow or column 2 is Nothing, the member call throws
    ''' NullReferenceException, which is caught and ignored, so the fields keep their old text.
    ''' </summary>
    Private Sub dgviewmachine_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            dgv.CurrentRow.Selected = True

            If dgv.CurrentRow.Cells(2).Value.ToString = "" Then
                txtSCustID.Enabled = True
            Else

                txtcnamem.Text = dgv.CurrentRow.Cells(1).Value
                txtplace.Text = dgv.CurrentRow.Cells(2).Value
                txtphone.Text = Convert.ToString(dgv.CurrentRow.Cells(3).Value)
                txtcompanym.Text = dgv.CurrentRow.Cells(4).Value
                txtmodelm.Text = dgv.CurrentRow.Cells(5).Value
                txtslnom.Text = dgv.CurrentRow.Cells(6).Value
                txtAddress.Text = Convert.ToString(dgv.CurrentRow.Cells("colAddress").Value)
                txtSCustID.Text = Convert.ToString(dgv.CurrentRow.Cells("colCustID").Value)
                txtSCustID.Enabled = False
                txtamount.Text = dgv.CurrentRow.Cells("colAmount").Value
                lblSlNo.Text = dgv.CurrentRow.Cells("colCSLNo").Value
                lblMachineID.Text = dgv.CurrentRow.Cells("colMachineID").Value
                ' Button states follow the amount. Val("") or Val("0") gives 0, so renew is
                ' enabled and print and remove are disabled. Val("1200") gives 1200, so renew is
                ' disabled and print and remove are enabled.
                btnrenew.Enabled = IIf(Val(txtamount.Text) > 0, False, True)
                btnprint.Enabled = IIf(btnrenew.Enabled = True, False, True)
                btnRemove.Enabled = IIf(btnrenew.Enabled = False, True, False)

                ' The spare options can be edited only when colSpare is blank. A trimmed,
                ' upper-cased "YES" selects rb2. Anything else, including blank, selects rb1, and
                ' that choice later picks the report label in btnprint_Click.
                GroupBox6.Enabled = IIf(UCase(Trim(dgv.CurrentRow.Cells("colSpare").Value)) = "", True, False)
                rb2.Checked = IIf(Trim(UCase(dgv.CurrentRow.Cells("colSpare").Value)) = "YES", True, False)
                rb1.Checked = IIf(Trim(UCase(dgv.CurrentRow.Cells("colSpare").Value)) <> "YES", True, False)
            End If
        Catch ex As NullReferenceException

        Catch ex As SqlException
            ' A database error here ends the form and returns to the login screen, unlike the null
            ' case above.
            Me.Close()
            login.Show()

        End Try


    End Sub
    ''' <summary>
    ''' Resets every entry and search field and empties the grid. It also unlocks the customer ID
    ''' box, which a grid click locks.
    ''' </summary>
    Private Sub clear()
        txtcname.Clear()
        dgv.Rows.Clear()
        txtcnamem.Clear()
        txtcompanym.Clear()
        txtphone.Clear()
        txtmodelm.Clear()
        txtplace.Clear()
        txtslnom.Clear()
        txtslno.Clear()
        txtmodel.Clear()
        txtcom.Clear()

        txtamount.Clear()
        txtSCustID.Text = ""
        txtSCustID.Enabled = True
        txtAddress.Clear()
    End Sub


    ''' <summary>
    ''' Enter moves on to the renew button and Escape steps back to phone. This is the last step of
    ''' the field chain whose order is given at txtcompanym_KeyDown.
    ''' </summary>
    Private Sub txtamount_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtamount.KeyDown

        If e.KeyCode = Keys.Enter Then
            btnrenew.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtphone.Focus()
        End If
    End Sub


    Private Sub txtcom_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtcom.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtmodel.Focus()
        End If
    End Sub

    Private Sub txtmodel_KeyDown_1(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtmodel.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtslno.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the search results on every keystroke. Any error is swallowed, so a failed lookup
    ''' just leaves the grid as it was.
    ''' </summary>
    Private Sub txtcom_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtcom.TextChanged
        Try
            loadbycompany()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtmodel_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtmodel.TextChanged
        Try
            loadbymodel()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Label2 and Label12 switch which of GroupBox4 and GroupBox5 is enabled. Each also clears the
    ''' grid so results from the other search mode are not left showing.
    ''' </summary>
    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles Label2.Click
        dgv.Rows.Clear()

        GroupBox4.Enabled = True
        GroupBox5.Enabled = False
        txtcname.Focus()
    End Sub

    Private Sub Label12_Click(sender As System.Object, e As System.EventArgs) Handles Label12.Click
        dgv.Rows.Clear()

        GroupBox4.Enabled = False
        GroupBox5.Enabled = True
        txtcom.Focus()
    End Sub

    Private Sub btnnew_Click(sender As System.Object, e As System.EventArgs)
        txtcompanym.ReadOnly = False
        txtmodelm.ReadOnly = False
        txtslnom.ReadOnly = False
        txtcnamem.ReadOnly = False
        txtplace.ReadOnly = False
        txtphone.ReadOnly = False

    End Sub

    ''' <summary>
    ''' Manual entry order on Enter is company, model, serial, name, address, place, phone, amount,
    ''' renew, and Escape steps back one field. Here model suggestions are loaded for the typed
    ''' company before focus moves to the model field.
    ''' </summary>
    Private Sub txtcompanym_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtcompanym.KeyDown
        If e.KeyCode = Keys.Enter Then
            AutoCompleteModel()
            txtmodelm.Focus()
        End If
    End Sub

    Private Sub txtmodelm_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtmodelm.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtslnom.Focus()

        ElseIf e.KeyCode = Keys.Escape Then
            txtcompanym.Focus()
        End If
    End Sub

    Private Sub txtslnom_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtslnom.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcnamem.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtmodelm.Focus()
        End If
    End Sub

    Private Sub txtcnamem_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtcnamem.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtAddress.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtslnom.Focus()
        End If
    End Sub

    Private Sub txtplace_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtplace.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtphone.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtAddress.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the company and model handlers, a failed serial-number lookup closes the form and
    ''' shows the login screen.
    ''' </summary>
    Private Sub txtslno_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtslno.TextChanged
        Try
            loadbymeslno()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub GroupBox5_Enter(sender As System.Object, e As System.EventArgs) Handles GroupBox5.Enter

    End Sub

    Private Sub txtphone_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtphone.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtamount.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtplace.Focus()
        End If
    End Sub

    ''' <summary>
    ''' New-customer mode. It empties and unlocks the machine and customer fields, disables
    ''' GroupBox3 and the expandable panel so no existing record can be picked, and clears the grid.
    ''' </summary>
    Private Sub Rbnew_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Rbnew.CheckedChanged
        If Rbnew.Checked = True Then
            txtcnamem.Clear()
            txtplace.Clear()
            txtphone.Clear()
            txtcompanym.Clear()
            txtmodelm.Clear()
            txtslnom.Clear()
            txtAddress.Clear()
            txtcnamem.ReadOnly = False
            txtplace.ReadOnly = False
            txtphone.ReadOnly = False
            txtcompanym.ReadOnly = False
            txtmodelm.ReadOnly = False
            txtslnom.ReadOnly = False
            GroupBox3.Enabled = False
            txtcompanym.Focus()
            dgv.Rows.Clear()
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            txtSCustID.Enabled = True
            txtSCustID.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Existing-customer mode. The machine and customer fields become read-only, so they can only
    ''' be filled by clicking a grid row.
    ''' </summary>
    Private Sub rbold_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbold.CheckedChanged
        If rbold.Checked = True Then
            GroupBox3.Enabled = True
            dgv.Enabled = True
            txtcnamem.Clear()
            txtplace.Clear()
            txtphone.Clear()
            txtcompanym.Clear()
            txtmodelm.Clear()
            txtslnom.Clear()
            txtcnamem.ReadOnly = True
            txtplace.ReadOnly = True
            txtphone.ReadOnly = True
            txtcompanym.ReadOnly = True
            txtmodelm.ReadOnly = True
            txtslnom.ReadOnly = True
            ExpandablePanel1.Enabled = True
            txtSCustID.Enabled = True
            txtSCustID.Clear()
        End If
    End Sub

    Private Sub btnrenew_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles btnrenew.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtamount.Focus()
        End If
    End Sub

    Private Sub txtAddress_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtAddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtplace.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtcnamem.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Any error ends the print and shows its message.
    ''' </summary>
    Private Sub btnprint_Click(sender As System.Object, e As System.EventArgs) Handles btnprint.Click
        Try
            Dim companydtl As New DataTable
            companydtl = com.fetchcompanydetails
            If con1.State = ConnectionState.Closed Then con1.Open()
            ' printamc is emptied here on con1 and again inside insertprintamc, so the table holds
            ' only the record about to be printed.
            Dim sq1 As New SqlCommand("truncate table printamc", con1)
            sq1.ExecuteNonQuery()
            con1.Close()
            ' companydtl must have at least one row. Columns 0 to 4 are passed in this order:
            ' company name, registered address, phone, mobile and email. With no row the indexer
            ' throws, the Catch shows it and nothing prints. Val reads a leading number, so
            ' "1500.50" gives 1500.5 and "abc" gives 0.
            insertprintamc(txtcnamem.Text.Trim, txtAddress.Text.Trim, txtplace.Text.Trim, txtphone.Text.Trim, txtcompanym.Text.Trim, txtmodelm.Text.Trim, txtslnom.Text.Trim, Val(txtamount.Text), "amc", dtpdate.Value.ToShortDateString, companydtl.Rows(0)(0), companydtl.Rows(0)(1), companydtl.Rows(0)(2), companydtl.Rows(0)(3), companydtl.Rows(0)(4), lblSlNo.Text, IIf(rb1.Checked = True, "Without Spare Amc", "With Spare Amc"))
            amcprint()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reads printamc and company_master. No printamc rows means a message and no print. An empty
    ''' company_master only shows a warning and the print still goes ahead. The amcprint report's
    ''' first table is bound to the printamc rows, and PrintToPrinter prints one copy of page 1
    ''' only.
    ''' </summary>
    Sub amcprint()

        Dim dt As New DataTable
        Dim dt1 As New DataTable
        Dim myreport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim da As New SqlDataAdapter
        Dim da1 As New SqlDataAdapter
        Dim sql As String
        ' SqlDataAdapter.Fill opens a closed connection itself and closes it again afterwards, so
        ' no explicit Open is needed for these two reads.
        sql = "select * from printamc"
        da = New SqlDataAdapter(sql, con.sqlcon)
        dt = New DataTable()
        da.Fill(dt)

        Dim sql1 As String
        sql1 = "select * from company_master"
        da1 = New SqlDataAdapter(sql1, con.sqlcon)
        dt1 = New DataTable
        da1.Fill(dt1)

        If dt.Rows.Count = 0 Then
            MsgBox("No Records To Print")
        Else
            If dt1.Rows.Count = 0 Then
                MsgBox("plese enter company detalis")
            End If
            Dim frh As String

            myreport = New amcprint
            myreport.Database.Tables(0).SetDataSource(dt)
            myreport.PrintToPrinter(1, False, 1, 1)

        End If

    End Sub

    ''' <summary>
    ''' Empties printamc and inserts one row built from the arguments. The customer ID is read
    ''' directly from txtSCustID rather than passed in. It returns the row count from
    ''' ExecuteNonQuery, which is 1 when the insert succeeds.
    ''' </summary>
    Function insertprintamc(ByVal name As String, ByVal address As String, _
                                 ByVal place As String, ByVal phone As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal scharge As Double, ByVal complaint As String, ByVal amcdate As Date, ByVal companyname As String, ByVal regaddress As String, ByVal regphone As String, ByVal mob As String, ByVal email As String, ByVal Slno As String, ByVal CustType As String) As Integer
        Dim sql As String = "truncate table printamc"
        Dim sqlcmd As New SqlCommand(sql, con.sqlcon)
        sqlcmd.ExecuteNonQuery()
        Dim rowcount As Integer = 0
        ' @amcdate+365 is evaluated by SQL Server, which adds 365 days to the datetime. The stored
        ' amcdate is therefore a year after the picked date, or one calendar day short when the
        ' span covers 29 February.
        Dim cmd As New SqlCommand("INSERT INTO printamc (custname, custadr, place, phone, company, model, meslno, scharge, complaint,amcdate,companyname,regaddress,regemail,regmobile,regphone,Slno,custtype,custid) VALUES(@custname, @custadr, @place, @phone, @company, @model, @meslno, @scharge, @complaint,@amcdate+365,@companyname,@regaddress,@regemail,@regmobile,@regphone,@Slno,@custtype,@custid)", con.sqlcon)
        cmd.Parameters.Add("@custname", SqlDbType.VarChar, 300).Value = name
        cmd.Parameters.Add("@custadr", SqlDbType.VarChar, 2000).Value = address
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 300).Value = place
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 300).Value = phone
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        cmd.Parameters.Add("@scharge", SqlDbType.Money, 300).Value = scharge
        cmd.Parameters.Add("@complaint", SqlDbType.VarChar, 300).Value = complaint
        cmd.Parameters.Add("@companyname", SqlDbType.VarChar, 300).Value = companyname
        cmd.Parameters.Add("@regaddress", SqlDbType.VarChar, 300).Value = regaddress
        cmd.Parameters.Add("@regemail", SqlDbType.VarChar, 300).Value = email
        cmd.Parameters.Add("@regphone", SqlDbType.VarChar, 300).Value = regphone
        cmd.Parameters.Add("@regmobile", SqlDbType.VarChar, 300).Value = mob
        cmd.Parameters.Add("@amcdate", SqlDbType.DateTime, 10).Value = amcdate
        cmd.Parameters.Add("@CustType", SqlDbType.VarChar, 300).Value = CustType
        cmd.Parameters.Add("@Slno", SqlDbType.VarChar, 300).Value = Slno
        cmd.Parameters.Add("@custid", SqlDbType.VarChar, 300).Value = txtSCustID.Text.Trim
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        rowcount = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return rowcount
    End Function

    ''' <summary>
    ''' Loads every machine_stock row with status 0 and compares company, model and serial in
    ''' memory. It returns "exist" if any row matches all three, otherwise "notexist", including
    ''' when the table is empty. Callers upper-case their inputs, so under VB's default binary text
    ''' comparison a match also needs upper-case stored values.
    ''' </summary>
    Function checkduplicate(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Dim dadetails As New SqlDataAdapter("select company,model,meslno from machine_stock where status=0", con.sqlcon)
        Dim dtdetails As New DataTable
        Dim retvalue As String = "notexist"
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()

        dadetails.Fill(dtdetails)
        con.sqlcon.Close()
        For i As Integer = 0 To dtdetails.Rows.Count - 1
            If dtdetails.Rows(i)(0) = company And dtdetails.Rows(i)(1) = model And dtdetails.Rows(i)(2) = slno Then
                retvalue = "exist"
            End If
        Next
        Return retvalue
    End Function


    ''' <summary>
    ''' On leaving the serial field, a stock match clears the serial box and refocuses it. A
    ''' customer-record match instead fills the name, address, place and phone fields through
    ''' fetchaddress.
    ''' </summary>
    Private Sub txtslnom_Leave(sender As System.Object, e As System.EventArgs) Handles txtslnom.Leave
        If checkduplicate(txtcompanym.Text.Trim.ToUpper, txtmodel.Text.Trim.ToUpper, txtslno.Text.ToUpper) = "exist" Then
            MsgBox("Machine Already In the Stock")
            txtslno.Clear()
            txtslno.Focus()
        End If

        If checkduplicatecustomer(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper) = "exist" Then
            MsgBox("Machine Already In the customer details")
            fetchaddress()
        End If

    End Sub
    ''' <summary>
    ''' Each returned row overwrites the four fields, so with several matches the last row wins.
    ''' With no rows the fields keep their text. Focus then goes to the amount field in both cases.
    ''' </summary>
    Sub fetchaddress()
        Dim dtaddress As New DataTable
        dtaddress = fetchaddressdetails(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper)
        For i As Integer = 0 To dtaddress.Rows.Count - 1
            txtcnamem.Text = dtaddress.Rows(i)(0)
            txtAddress.Text = dtaddress.Rows(i)(1)
            txtplace.Text = dtaddress.Rows(i)(2)
            txtphone.Text = dtaddress.Rows(i)(3)
        Next
        txtamount.Focus()
    End Sub
    ''' <summary>
    ''' Parameterized lookup of customer_records by company, model and serial. Of the six columns,
    ''' fetchaddress reads only the first four. When the first row's name is DBNull, Clone returns a
    ''' table with the same columns and no rows, so fetchaddress fills nothing.
    ''' </summary>
    Function fetchaddressdetails(ByVal company As String, ByVal model As String, ByVal slno As String) As DataTable
        Dim dadetails As New SqlDataAdapter("select name,address,place,phone,tin,cst from customer_records where company=@company and model=@model and meslno=@meslno", con.sqlcon)
        dadetails.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        dadetails.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        dadetails.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = slno
        Dim dtdetails As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dadetails.Fill(dtdetails)
        If dtdetails.Rows(0)(0) Is DBNull.Value Then
            Return dtdetails.Clone()
        Else
            Return dtdetails
        End If

    End Function

    ''' <summary>
    ''' The query already filters on status, company and model, so the loop's re-check returns
    ''' "exist" whenever the query returns any row, and "notexist" otherwise.
    ''' </summary>
    Function checkmachinedetails(ByVal company As String, ByVal model As String) As String
        Dim dadetails As New SqlDataAdapter("select company,model from mechine_details where status=0 and company=@company and model=@model", con.sqlcon)

        dadetails.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        dadetails.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        Dim dtdetails As New DataTable
        Dim retvalue As String = "notexist"
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()

        dadetails.Fill(dtdetails)
        con.sqlcon.Close()
        Dim aa As Integer
        For i As Integer = 0 To dtdetails.Rows.Count - 1
            If dtdetails.Rows(i)(0) = company And dtdetails.Rows(i)(1) = model Then
                retvalue = "exist"
            End If
        Next
        Return retvalue
    End Function
    ''' <summary>
    ''' Prefix search on customer name: typing "Ra" sends the pattern "Ra%". Result columns 0 to 5
    ''' go into grid cells 1 to 6, column 6 into colAddress, and columns 7 and 8 into colCustID and
    ''' colMachineID. Those last two turn DBNull into "".
    ''' </summary>
    Sub loadbyallcustomersname()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()

            dt = cm.getallCustomers(txtcnameall.Text.Trim & "%")
            ' No match gives Nothing, which leaves the grid empty.
            If dt Is Nothing Then Exit Sub
            For i As Integer = 0 To dt.Rows.Count - 1
                ' j is read before Add because Rows.Add inserts the row just above the new-row
                ' placeholder, at the index NewRowIndex held.
                Dim j As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(j).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(j).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(j).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(j).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(j).Cells(5).Value = dt.Rows(i)(4)
                dgv.Rows(j).Cells(6).Value = dt.Rows(i)(5)
                dgv.Rows(j).Cells("colAddress").Value = dt.Rows(i)(6)
                dgv.Rows(j).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(7)), "", dt.Rows(i)(7))
                dgv.Rows(j).Cells("colMachineID").Value = IIf(IsDBNull(dt.Rows(i)(8)), "", dt.Rows(i)(8))


            Next
        Catch ex As Exception
            ' Any failure while filling the grid is shown as a message, and the rows added so far
            ' stay in the grid.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
