' Handles the machine-entry part of the form: keyboard movement between the company, model, status
' and serial controls, filling the serial combo from customer_records, and finding a machine ID
' for a company/model/serial. Changing the company clears the model and serial and reloads model
' suggestions. Changing the model clears the serial and reruns the status-driven lookup, so serial
' choices follow the current customer name, place, company and model. Leaving the serial box shows
' the machine ID in lblOldMachineID, looked up in stamping_details first and then
' customer_records. Writes use a connection and transaction passed in by the caller, so they
' commit or roll back with the rest of that save.
Imports System.Data.SqlClient


Partial Public Class amccreation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the company, model, meslno and total_amt of each amc_details row with status 0 for
    ''' the trimmed AMC number in txtAmcNo; an unknown number gives an empty table, not an error.
    ''' </summary>
    Private Function ModifyDetails() As DataTable
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        da = New SqlDataAdapter("select company ,model ,meslno,total_amt from amc_details where status=0 and amc_no=@amc_no", con.dupcon)
        da.SelectCommand.Parameters.Add("@amc_no", SqlDbType.VarChar, 500).Value = txtAmcNo.Text.Trim
        da.Fill(dt)
        Return dt

    End Function
    ''' <summary>
    ''' Empties the grid and lets the status checkbox be used again.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dgv1.Rows.Clear()
        chkStatus.Enabled = True
    End Sub

    ''' <summary>
    ''' Entering the serial box reruns the status checkbox's Leave handler, so the serial list is
    ''' rebuilt from the current name, place, company and model each time focus arrives.
    ''' </summary>
    Private Sub txtslnom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtslnom.GotFocus
        chkStatus_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Part of a key chain: Enter moves company, model, status, serial, then Add; Escape walks the
    ''' same chain back.
    ''' </summary>
    Private Sub txtslnom_KeyDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtslnom.KeyDown
        If e.KeyCode = Keys.Enter Then
            BtnAdd.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            chkStatus.Focus()
        End If
    End Sub

    Private Sub txtslnom_Leave1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtslnom.Leave
        ' The label is blanked first, so if the lookup throws, the previous machine's ID is not
        ' left on screen.
        lblOldMachineID.Text = ""
        lblOldMachineID.Text = FetchMachineID(txtcompanym.Text.Trim, txtmodelm.Text.Trim, txtslnom.Text.Trim)
    End Sub

    Private Sub txtslnom_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtslnom.SelectedIndexChanged

    End Sub

    Private Sub BtnAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnAdd.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtslnom.Focus()
        End If

    End Sub

    Private Sub txtAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddress.TextChanged

    End Sub

    ''' <summary>
    ''' Inserts one customer_records row inside the caller's transaction and returns the affected
    ''' row count, 1 on success. The due date is the picker date plus 365 in SQL, which adds days. A
    ''' span that crosses 29 February ends one calendar day short of a full year.
    ''' </summary>
    Public Function insertcustomerrecordsSales(ByVal name As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal tin As String, ByVal cst As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal custtype As String, ByVal Saddress As String, ByVal Smobile As String, ByVal Semail As String, ByVal Splace As String, ByVal Sphone As String, ByVal Bmobile As String, ByVal CustID As String, ByVal MachineID As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("INSERT INTO customer_records(name, address, place, phone, tin, cst, company, model, meslno,customertype,Shipaddress, Shphone, shmobile, shemail,shplace, billmobile,CustID,Amc_DueDate,Machine_ID )vALUES(@name, @address, @place, @phone, @tin, @cst, @company, @model, @meslno,@customertype,@Shipaddress, @Shphone, @shmobile, @shemail,@shplace, @billmobile,@CustID,@Amc_DueDate+365,@MachineID )", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 200).Value = address
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 200).Value = place
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 200).Value = phone
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 200).Value = tin
        cmd.Parameters.Add("@customertype", SqlDbType.VarChar, 500).Value = custtype
        cmd.Parameters.Add("@cst", SqlDbType.VarChar, 200).Value = cst
        cmd.Parameters.Add("@Shipaddress", SqlDbType.VarChar, 1500).Value = Saddress
        cmd.Parameters.Add("@Shphone", SqlDbType.VarChar, 500).Value = Sphone
        cmd.Parameters.Add("@shmobile", SqlDbType.VarChar, 500).Value = Smobile
        cmd.Parameters.Add("@shemail", SqlDbType.VarChar, 500).Value = Semail
        cmd.Parameters.Add("@billmobile", SqlDbType.VarChar, 500).Value = Bmobile
        cmd.Parameters.Add("@shplace", SqlDbType.VarChar, 500).Value = Splace
        cmd.Parameters.Add("@CustID", SqlDbType.VarChar, 500).Value = CustID
        cmd.Parameters.Add("@MachineID", SqlDbType.VarChar, 500).Value = MachineID
        ' ToShortDateString drops the time of day, so the stored due date starts at midnight.
        cmd.Parameters.Add("@Amc_DueDate", SqlDbType.DateTime).Value = dtpdate.Value.ToShortDateString
        Dim nor As Object = cmd.ExecuteNonQuery
        Return (nor)
    End Function

    Private Sub txtcompanym_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcompanym.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtmodelm.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape goes back to txtSCustID when it is enabled, otherwise to txtphone.
            If txtSCustID.Enabled = True Then
                txtSCustID.Focus()
            Else
                txtphone.Focus()
            End If
        End If


    End Sub


    Private Sub txtcompanym_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcompanym.SelectedIndexChanged
        ' Model and serial are cleared before AutoCompleteModel, so values chosen for the previous
        ' company do not remain.
        txtmodelm.Text = ""
        txtslnom.Text = ""
        AutoCompleteModel()
    End Sub
    Private Sub txtcompanym_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcompanym.TextChanged
        ' Typing in the company box acts like picking an item. Each keystroke clears model and
        ' serial and reloads the model suggestions.
        txtcompanym_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub txtmodelm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmodelm.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkStatus.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtcompanym.Focus()
        End If

    End Sub

    Private Sub txtmodelm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtmodelm.SelectedIndexChanged
        txtslnom.Text = ""
        ' Reloads the serial list so it matches the newly chosen model.
        chkStatus_Leave(sender, e)

    End Sub

    Private Sub chkStatus_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkStatus.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtslnom.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtmodelm.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Enter on rb1 jumps straight to the AMC number box.
    ''' </summary>
    Private Sub rb1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rb1.KeyDown


        If e.KeyCode = Keys.Enter Then
            txtAmcNo.Focus()
        End If

    End Sub


    Private Sub chkStatus_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStatus.Leave
        ' Exceptions are caught and discarded, so a failed query leaves the serial combo however
        ' far it had been filled.
        Try


            ' Checked fills the serial combo from existing records; unchecked leaves it empty.
            If chkStatus.Checked = True Then
                txtslnom.Text = ""

                txtslnom.Items.Clear()
                Dim table As New DataTable

                ' All four values are upper-cased before matching, so rows match only where the
                ' stored text matches the upper-cased input. DISTINCT lists each serial once even
                ' if several rows share it.
                Dim adap As New SqlDataAdapter("SELECT distinct meslno FROM  customer_records WHERE (name = @name) AND (company = @company) AND (place = @place) AND (model = @model) AND (status = 0) ", con.dupcon)
                Dim i As Integer
                adap.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = txtcnamem.Text.Trim.ToUpper
                adap.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = txtplace.Text.Trim.ToUpper

                adap.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = txtcompanym.Text.Trim.ToUpper
                adap.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = txtmodelm.Text.Trim.ToUpper
                adap.Fill(table)

                For i = 0 To table.Rows.Count - 1
                    txtslnom.Items.Add(table.Rows(i).Item(0))

                Next
                Try

                    ' Preselects the first serial. With no rows, Items(0) throws and the empty
                    ' catch leaves the text blank.
                    txtslnom.Text = txtslnom.Items(0)
                Catch ex As Exception

                End Try

            Else
                txtslnom.Text = ""

                txtslnom.Items.Clear()

            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Function UpdateMachineID() As Integer
        ' Raises the counter on every row of machineid inside the shared transaction, so the
        ' increment is undone if the save rolls back.
        Dim cmd As New SqlCommand("update  machineid set no=no+1 ", con1, trans)
        Dim i = cmd.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' Reads the current counter outside any transaction; a NULL value gives 1.
    ''' </summary>
    Private Function GenerateMachineID() As Integer
        Dim cmd As New SqlCommand("select no from machineid  ", con.dupcon)
        Dim No As Integer = IIf(Not IsDBNull(cmd.ExecuteScalar), cmd.ExecuteScalar, 1)
        Return No
    End Function
    Public Function FetchMachineID(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Dim Machineid As String
        Dim cmd As New SqlCommand("select machine_id from stamping_details where status=0 and company=@COMPANY and model=@model and status=0 and meslno=@slno", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno
        Dim rdr As SqlDataReader = cmd.ExecuteReader
        Try
            ' When several rows match, the loop keeps the value from the last row read.
            While rdr.Read
                Machineid = rdr.Item(0)
            End While
        Finally
            ' The reader must be closed before the fallback query. A connection with an open
            ' reader cannot run another command unless multiple active result sets are enabled.
            rdr.Close()
        End Try
        ' In VB an unassigned string compares equal to "", so this fallback runs both when no row
        ' was found and when the found ID is empty. If neither table matches, the function returns
        ' Nothing.
        If Machineid = "" Then
            Dim cmd1 As New SqlCommand("select machine_id from customer_records where status=0 and company=@COMPANY and model=@model and status=0 and meslno=@slno", con.sqlcon)
            cmd1.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            cmd1.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            cmd1.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno
            Dim rdr2 As SqlDataReader = cmd1.ExecuteReader
            While rdr2.Read
                Machineid = rdr2.Item(0)
            End While
            rdr2.Close()
        End If
        Return Machineid
    End Function


    Private Sub Label12_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub
End Class
