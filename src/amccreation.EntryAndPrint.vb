' Handles data entry and printing for annual maintenance contracts (AMCs) on a customer's
' machines. Customer details come from a grid search or are typed in, and the machines go into
' Dgv1. The inserts for AMC_DETAILS and machine_history run on a connection and transaction that
' the caller supplies, so both commit or roll back together. Printing first empties and refills
' the printamc table from the form and the company record, then reads it back into the amcprint
' report. Keyboard handlers move focus through the entry fields: Enter steps forward and Escape
' steps back.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Data.OleDb
Partial Public Class amccreation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the highest slno among active (status=0) AMC rows for this company, model and
    ''' serial, ignoring rows that carry the AMC number now in txtAmcNo. MAX over no rows gives one
    ''' DBNull row, which maps to 0. For example, existing slno values of 2 and 5 give 5, and no
    ''' match gives 0.
    ''' </summary>
    Function getslno(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        Dim slno As Integer
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        ' The connection is never opened here; SqlDataAdapter.Fill opens a closed connection
        ' itself and closes it again afterwards.
        da = New SqlDataAdapter("select max(slno) from amc_details where company=@company and model=@model and meslno=@meslno and  status=0 and amc_no<>@amc_no", con.dupcon)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        da.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        da.SelectCommand.Parameters.Add("@amc_no", SqlDbType.VarChar, 200).Value = txtAmcNo.Text.Trim
        da.Fill(dt)

        If dt.Rows(0)(0) Is DBNull.Value Then
            slno = 0
        Else
            ' Implicit conversion from the database value to Integer.
            slno = dt.Rows(0)(0)
        End If
        Return slno
    End Function
    ''' <summary>
    ''' Inserts one AMC_DETAILS row and returns the affected row count, which is 1 on success. con1
    ''' must already be open and trans must have been begun on it, because the command is bound to
    ''' both.
    ''' </summary>
    Function insertamc(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal customer As String, ByVal place As String, ByVal phone As String, ByVal fromdate As Date, _
             ByVal amcamount As Double, ByVal withspare As String, ByVal amcstatus As String, ByVal address As String, ByVal CustID As String, ByVal AmcNo As String, _
             ByVal Total_Amt As Double, ByVal CheckStaus As Boolean, ByVal MachineID As String, ByVal OldNew As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim i As Integer
        ' todate is worked out in SQL as @fromdate+365. In SQL Server, adding an integer to a
        ' datetime adds that many days, so the contract runs 365 days from fromdate.
        Dim cmdamc As New SqlCommand("INSERT INTO AMC_DETAILS(company,model,meslno,customer,place,phone,fromdate,todate,amcamount,withspare,amcstatus,address,CustID,amc_no,Total_Amt,CheckStatus,Machine_ID,OldNew)VALUES(@company,@model,@meslno,@customer,@place,@phone,@fromdate,@fromdate+365,@amcamount,@withspare,@amcstatus,@address,@CustID,@amc_no,@Total_Amt,@CheckStatus,@MachineID,@OldNew)", con1, trans)
        cmdamc.Parameters.Add("@company", SqlDbType.VarChar, 200).Value = company
        cmdamc.Parameters.Add("@model", SqlDbType.VarChar, 200).Value = model
        cmdamc.Parameters.Add("@meslno", SqlDbType.VarChar, 200).Value = meslno
        cmdamc.Parameters.Add("@customer", SqlDbType.VarChar, 200).Value = customer
        cmdamc.Parameters.Add("@place", SqlDbType.VarChar, 200).Value = place
        cmdamc.Parameters.Add("@address", SqlDbType.VarChar, 200).Value = address
        cmdamc.Parameters.Add("@withspare", SqlDbType.VarChar, 500).Value = withspare
        cmdamc.Parameters.Add("@phone", SqlDbType.VarChar, 200).Value = phone
        cmdamc.Parameters.Add("@amcamount", SqlDbType.Money, 100).Value = amcamount
        cmdamc.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        cmdamc.Parameters.Add("@amcstatus", SqlDbType.VarChar, 200).Value = amcstatus
        cmdamc.Parameters.Add("@CustID", SqlDbType.VarChar, 200).Value = CustID
        cmdamc.Parameters.Add("@amc_no", SqlDbType.VarChar, 200).Value = AmcNo
        cmdamc.Parameters.Add("@Total_Amt", SqlDbType.Float).Value = Total_Amt
        cmdamc.Parameters.Add("@CheckStatus", SqlDbType.Bit).Value = CheckStaus
        cmdamc.Parameters.Add("@MachineID", SqlDbType.VarChar, 200).Value = MachineID
        cmdamc.Parameters.Add("@OldNew", SqlDbType.VarChar, 200).Value = OldNew
        i = cmdamc.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Writes the matching machine_history row with purpose fixed to "amc". It takes the same
    ''' connection and transaction as insertamc so both rows are kept or dropped together, and it
    ''' returns the affected row count.
    ''' </summary>
    Function insertamcdetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal amcdate As Date, ByVal withspare As String, ByVal MachineID As String, ByVal con1 As SqlConnection, ByVal tran As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("insert into machine_history(company,model,meslno,amcdate,withspare,purpose,Machine_ID)values(@company,@model,@meslno,@amcdate,@withspare,@purpose,@MachineID)", con1, tran)
        cmd.Parameters.Add("@amcdate", SqlDbType.DateTime, 100).Value = amcdate
        cmd.Parameters.Add("@withspare", SqlDbType.VarChar, 500).Value = withspare
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = "amc"
        cmd.Parameters.Add("@MachineID", SqlDbType.VarChar, 500).Value = MachineID


        Dim tot = cmd.ExecuteNonQuery()
        Return tot
    End Function
    ''' <summary>
    ''' Picking a customer row fills the customer fields and readies the form to renew. Column 2
    ''' (place) being empty is read as an incomplete record, so the customer ID box is unlocked for
    ''' manual entry instead.
    ''' </summary>
    Private Sub dgviewmachine_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            dgv.CurrentRow.Selected = True
            ' If the cell value is Nothing, ToString throws NullReferenceException, and the first
            ' Catch handles it.
            If dgv.CurrentRow.Cells(2).Value.ToString = "" Then
                txtSCustID.Enabled = True
            Else
                txtcnamem.Text = dgv.CurrentRow.Cells(1).Value
                txtplace.Text = dgv.CurrentRow.Cells(2).Value
                txtphone.Text = dgv.CurrentRow.Cells(3).Value
                txtAddress.Text = dgv.CurrentRow.Cells("colAddress").Value
                txtSCustID.Text = dgv.CurrentRow.Cells("colCustID").Value
                tin = dgv.CurrentRow.Cells("coltin").Value
                cst = dgv.CurrentRow.Cells("colCst").Value
                txtSCustID.Enabled = False
                btnrenew.Enabled = True
                btnprint.Enabled = False
                btnRemove.Enabled = False
                ' The machine list is cleared so machines from an earlier customer are not carried
                ' into this AMC.
                Dgv1.Rows.Clear()


            End If
        Catch ex As System.NullReferenceException
            ' On a null cell, tin and cst fall back to 0 and the form is left as it was.
            cst = 0
            tin = 0
            Exit Sub
        Catch ex As SqlException
            ' A database error closes the form and returns the user to the login screen.
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form to the new-entry state and draws a fresh AMC number and machine ID from
    ''' generateAMC_Id and GenerateMachineID. The machine ID is shown with an "M" prefix.
    ''' </summary>
    Private Sub clear()
        txtcname.Clear()
        dgv.Rows.Clear()
        txtcnamem.Clear()
        txtcompanym.Text = ""
        txtphone.Clear()
        txtmodelm.Text = ""
        txtplace.Clear()
        txtslnom.Text = ""
        txtamount.Clear()
        txtSCustID.Text = ""
        txtSCustID.Enabled = True
        txtAddress.Clear()
        Dgv1.Rows.Clear()
        txtAmcNo.Text = generateAMC_Id()
        chkStatus.Checked = False
        chkStatus.Enabled = True
        Dgv1.Enabled = True
        dgv.Enabled = True
        txtamount.Enabled = True
        lblServiceStatus.Text = ""
        btnModify.Enabled = False
        btnrenew.Enabled = True
        btnprint.Enabled = False
        GroupBox2.Enabled = True
        cst = 0
        tin = 0
        lblMachineID.Text = "M" & GenerateMachineID()
    End Sub
    Private Sub txtamount_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtamount.KeyDown
        ' Enter jumps to whichever of Renew or Modify is active, so a renewal and a modification
        ' each finish from the amount box.
        If e.KeyCode = Keys.Enter Then
            If btnrenew.Enabled = True Then
                btnrenew.Focus()
            Else
                btnModify.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            rb1.Focus()
        End If
    End Sub
    Private Sub txtcom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub
    ''' <summary>
    ''' Switches the customer search to the name box in GroupBox4. It disables the all-customers
    ''' group and clears both search boxes so an old filter does not linger.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        dgv.Rows.Clear()
        grpnameall.Enabled = False
        GroupBox4.Enabled = True
        txtcnameall.Enabled = False
        txtcname.Enabled = True
        txtcname.Focus()
        txtcname.Clear()
        txtcnameall.Clear()
    End Sub
    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dgv.Rows.Clear()
        GroupBox4.Enabled = False
    End Sub
    Private Sub btnnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtcnamem.ReadOnly = False
        txtplace.ReadOnly = False
        txtphone.ReadOnly = False
    End Sub
    ''' <summary>
    ''' Enter follows the order name, address, place, phone, company, and Escape goes back one
    ''' field. The handlers below complete this chain.
    ''' </summary>
    Private Sub txtcnamem_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcnamem.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtAddress.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtslnom.Focus()
        End If
    End Sub

    Private Sub txtplace_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtplace.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtphone.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtAddress.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Any error while loading by serial number closes the form and shows the login screen, not
    ''' only database errors.
    ''' </summary>
    Private Sub txtslno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            loadbymeslno()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub
    Private Sub GroupBox5_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub txtphone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtphone.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcompanym.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtplace.Focus()
        End If
    End Sub
    ''' <summary>
    ''' "New customer" mode makes the customer fields editable and clears every field and both
    ''' grids. It also issues a new AMC number and turns off the name-search labels and groups,
    ''' because the customer is typed in rather than looked up.
    ''' </summary>
    Private Sub Rbnew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rbnew.CheckedChanged
        If Rbnew.Checked = True Then
            txtcnamem.Clear()
            txtplace.Clear()
            txtphone.Clear()
            txtcompanym.Text = ""
            txtmodelm.Text = ""
            txtslnom.Text = ""
            txtAddress.Clear()
            txtcnamem.ReadOnly = False
            txtplace.ReadOnly = False
            txtphone.ReadOnly = False
            txtcompanym.Focus()
            dgv.Rows.Clear()
            txtSCustID.Enabled = True
            txtSCustID.Clear()
            ' Both txtcompanym and txtcnamem receive focus here; the later call wins, so the
            ' cursor ends up in the name box.
            txtcnamem.Focus()
            chkStatus.Checked = False
            Dgv1.Rows.Clear()
            Dgv1.Enabled = True
            BtnAdd.Enabled = True
            btnrenew.Enabled = True
            btnRemove.Enabled = False
            txtAmcNo.Text = generateAMC_Id()
            btnprint.Enabled = False
            txtamount.Clear()
            txtamount.Enabled = True
            dgv.Enabled = True
            Dgv1.Enabled = True
            Label18.Enabled = False
            Label2.Enabled = False
            GroupBox4.Enabled = False
            grpnameall.Enabled = False
            btnModify.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' "Existing customer" mode makes the customer fields read-only and locks the customer ID. The
    ''' customer must then come from the dgv grid, filled by the name searches that Label18 and
    ''' Label2 enable.
    ''' </summary>
    Private Sub rbold_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbold.CheckedChanged
        If rbold.Checked = True Then
            dgv.Enabled = True
            txtcnamem.Clear()
            txtplace.Clear()
            txtphone.Clear()
            txtcompanym.Text = ""
            txtmodelm.Text = ""
            txtslnom.Text = ""
            txtcnamem.ReadOnly = True
            txtplace.ReadOnly = True
            txtphone.ReadOnly = True
            txtSCustID.Enabled = False
            txtSCustID.Clear()
            txtamount.Focus()
            chkStatus.Checked = False
            Dgv1.Rows.Clear()
            txtAmcNo.Text = generateAMC_Id()
            Label18.Enabled = True
            Label2.Enabled = True
            btnModify.Enabled = False

        End If
    End Sub
    Private Sub btnrenew_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnrenew.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtamount.Focus()
        End If
    End Sub
    Private Sub txtAddress_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtplace.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtcnamem.Focus()
        End If
    End Sub
    ''' <summary>
    ''' printamc is a scratch table emptied on every print and refilled with one row per machine in
    ''' Dgv1. The truncate runs on con1 and the inserts on con.sqlcon, so they share no transaction.
    ''' Any exception ends the print and shows its message.
    ''' </summary>
    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        Try
            Dim dt As New DataTable
            ' Row 0 of the company details supplies columns 0 to 4, passed on as the company name,
            ' registered address, phone, mobile and email. With no company row, the index throws
            ' and the Catch shows the message.
            dt = com.fetchcompanydetails
            If con1.State = ConnectionState.Closed Then con1.Open()
            Dim cmd As New SqlCommand("truncate table printamc", con1)
            cmd.ExecuteNonQuery()
            con1.Close()

            ' One printamc row is written for each machine row in Dgv1, and they all share the
            ' same customer, amount and date.
            For i As Integer = 0 To Dgv1.Rows.Count - 1
                ' Val reads the leading numeric part of the amount text, so "1500abc" gives 1500
                ' and an empty box gives 0. The short date string is converted back to a Date for
                ' the amcdate parameter. rb1 checked means "Without Spare Amc" and unchecked means
                ' "With Spare Amc".
                insertprintamc(txtcnamem.Text.Trim, txtAddress.Text.Trim, txtplace.Text.Trim, txtphone.Text.Trim, Dgv1.Rows(i).Cells("colCompany").Value, Dgv1.Rows(i).Cells("colmodelm").Value, _
                              Dgv1.Rows(i).Cells("colMSl").Value, Val(txtamount.Text), "amc", dtpdate.Value.ToShortDateString(), dt.Rows(0)(0), dt.Rows(0)(1), _
                               dt.Rows(0)(2), dt.Rows(0)(3), dt.Rows(0)(4), lblSlNo.Text, IIf(rb1.Checked = False, "With Spare Amc", "Without Spare Amc"))
            Next
            ' Printing reads printamc back, so it must run after every row has been inserted.
            amcprint()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the full printamc and company_master tables and sends the printamc rows to the
    ''' amcprint report.
    ''' </summary>
    Sub amcprint()
        Dim dta As SqlDataAdapter
        Dim dts As New DataTable

        Dim sql As String
        Dim tsql As String
        Dim cs As String
        Dim rptdoc As New ReportDocument
        dta = New SqlDataAdapter()
        Dim dta1 As New SqlDataAdapter()
        sql = "select * from printamc"
        dta = New SqlDataAdapter(sql, con.sqlcon)
        dts = New DataTable
        dta.Fill(dts)

        tsql = "select * from company_master"
        dta1 = New SqlDataAdapter(tsql, con.sqlcon)
        Dim dst = New DataTable
        dta1.Fill(dst)

        ' An empty printamc table stops the print. A missing company record only warns, and
        ' printing still goes ahead.
        If dts.Rows.Count = 0 Then
            MsgBox("No Records To Print")
            Exit Sub
        End If
        If dst.Rows.Count = 0 Then
            MsgBox("plese enter company detalis")
        End If

        rptdoc = New amcprint
        ' Only the printamc data is bound to the report; the company_master table loaded above is
        ' used only for the emptiness check.
        rptdoc.Database.Tables(0).SetDataSource(dts)
        ' PrintToPrinter(1, False, 1, 1) prints one uncollated copy of page 1 only, on the
        ' report's default printer.
        rptdoc.PrintToPrinter(1, False, 1, 1)

    End Sub

    ''' <summary>
    ''' Writes one printamc row and returns the affected row count. It opens con.sqlcon when closed
    ''' and closes it after the insert, so each row is written in its own round trip.
    ''' </summary>
    Function insertprintamc(ByVal name As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal scharge As Double, ByVal complaint As String, ByVal amcdate As Date, _
                            ByVal companyname As String, ByVal regaddress As String, ByVal regphone As String, ByVal mob As String, ByVal email As String, ByVal Slno As String, ByVal CustType As String) As Integer
        Dim n As Integer = 0
        ' The stored amcdate is @amcdate+365, which is the contract end date computed the same way
        ' as todate in insertamc.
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
        cmd.Parameters.Add("@amcdate", SqlDbType.DateTime, 8).Value = amcdate
        cmd.Parameters.Add("@CustType", SqlDbType.VarChar, 300).Value = CustType
        ' The Slno column is filled from the AMC number in txtAmcNo, and custid from the customer
        ' ID box.
        cmd.Parameters.Add("@Slno", SqlDbType.VarChar, 300).Value = txtAmcNo.Text
        cmd.Parameters.Add("@custid", SqlDbType.VarChar, 300).Value = txtSCustID.Text.Trim
        If con.sqlcon().State = ConnectionState.Closed Then con.sqlcon().Open()
        n = cmd.ExecuteNonQuery()
        con.sqlcon().Close()
        Return n
    End Function
    ''' <summary>
    ''' Returns "exist" when an active (status=0) record in stamping_details, or failing that in
    ''' customer_records, has the same company, model and serial but a different name and a
    ''' different place. Otherwise it returns "notexist".
    ''' </summary>
    Function checkduplicate(ByVal company As String, ByVal model As String, ByVal slno As String, ByVal Cname As String, ByVal Place As String) As String
        Dim status As String = "notexist"
        Dim da As SqlDataAdapter
        Dim dt As New DataTable

        ' Both conditions must hold. The same machine under the same name at another place does
        ' not count, because name <> @name is false for that row.
        da = New SqlDataAdapter("select company,model,meslno from stamping_details where status=0 and (company = @company) AND (model = @model) AND (meslno = @meslno) AND (name <> @name) AND (place <> @place) ", con.sqlcon)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        da.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = slno
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = Cname
        da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = Place
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        con.sqlcon.Close()
        If dt.Rows.Count > 0 Then
            status = "exist"
        End If


        ' customer_records is queried only when stamping_details found nothing, so one match in
        ' either table is enough.
        If status <> "exist" Then

            Dim dt1 As New DataTable
            status = "notexist"
            Dim da1 As New SqlDataAdapter("select company,model,meslno from customer_records where status=0  and (company = @company) AND (model = @model) AND (meslno = @meslno) AND (name <> @name) AND (place <> @place)", con.sqlcon)

            da1.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            da1.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            da1.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = slno
            da1.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = Cname
            da1.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = Place
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da1.Fill(dt1)
            con.sqlcon.Close()
            If dt1.Rows.Count > 0 Then
                status = "exist"
            End If
        End If

        Return status
    End Function
    Private Sub txtslnom_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub
    ''' <summary>
    ''' Fills the customer fields from customer_records for the company, model and serial typed in,
    ''' all upper-cased. If several rows match, each pass overwrites the fields, so the last row's
    ''' values remain. With no match the fields keep their old text.
    ''' </summary>
    Sub fetchaddress()
        Dim dt As New DataTable
        dt = fetchaddressdetails(txtcompanym.Text.Trim.ToUpper, txtmodelm.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper)
        For i As Integer = 0 To dt.Rows.Count - 1
            txtcnamem.Text = dt.Rows(i)(0)
            txtAddress.Text = dt.Rows(i)(1)
            txtplace.Text = dt.Rows(i)(2)
            txtphone.Text = dt.Rows(i)(3)


        Next
        txtamount.Focus()
    End Sub
    Function fetchaddressdetails(ByVal company As String, ByVal model As String, ByVal slno As String) As DataTable
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        da = New SqlDataAdapter("select name,address,place,phone,tin,cst from customer_records where company=@company and model=@model and meslno=@meslno", con.sqlcon)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        da.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = slno
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        ' Returns the table only when the first row's name is non-null. Otherwise the function
        ' returns an empty table with the same columns.
        If dt.Rows.Count = 0 OrElse dt.Rows(0)(0) Is DBNull.Value Then
            Return dt.Clone()
        Else : Return dt
        End If
    End Function
    ''' <summary>
    ''' Returns "exist" when mechine_details holds an active row for this company and model,
    ''' otherwise "notexist". The loop compares each returned row again in VB before setting the
    ''' flag.
    ''' </summary>
    Function checkmachinedetails(ByVal company As String, ByVal model As String) As String
        Dim status As String = "notexist"
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        da = New SqlDataAdapter("select company,model from mechine_details where status=0 and company=@company and model=@model", con.sqlcon)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        con.sqlcon.Close()
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)(0) = company And dt.Rows(i)(1) = model Then
                status = "exist"
            End If
        Next

        Return status

    End Function
    ''' <summary>
    ''' Fills dgv with customers whose name starts with the text in txtcnameall, using the "%"
    ''' suffix as a prefix match and passing "New" to getallCustomers.
    ''' </summary>
    Sub loadbyallcustomersname()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = cm.getallCustomers(txtcnameall.Text.Trim & "%", "New")
            ' No match gives Nothing, which leaves the grid empty.
            If dt Is Nothing Then Exit Sub

            For i As Integer = 0 To dt.Rows.Count - 1
                ' NewRowIndex is read before Rows.Add, so n is the index that the added row takes.
                Dim n As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                ' Result columns 0 to 5 fill grid cells 1 to 6 in order. Column 3 also fills
                ' colAddress, which the row-click handler reads the address from.
                dgv.Rows(n).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(n).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(n).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(n).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(n).Cells(5).Value = dt.Rows(i)(4)
                dgv.Rows(n).Cells(6).Value = dt.Rows(i)(5)
                ' Column 8 fills both coltin and colMachiineID1, and column 9 fills colcst.
                dgv.Rows(n).Cells("coltin").Value = dt.Rows(i)(8)
                dgv.Rows(n).Cells("colcst").Value = dt.Rows(i)(9)
                dgv.Rows(n).Cells("colAddress").Value = dt.Rows(i)(3)
                ' A null customer ID becomes an empty string so the row-click handler can copy it
                ' to txtSCustID.
                dgv.Rows(n).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(7)), "", dt.Rows(i)(7))
                dgv.Rows(n).Cells("colMachiineID1").Value = IIf(IsDBNull(dt.Rows(i)(8)), "", dt.Rows(i)(8))
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
