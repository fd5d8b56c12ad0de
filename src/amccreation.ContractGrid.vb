Imports System.Data.SqlClient

Partial Public Class amccreation
    Inherits System.Windows.Forms.Form

#Region "ids"
    ''' <summary>
    ''' Next amc_details id is max(slno) + 1, or "1" when the table is empty (as amccreationOld).
    ''' </summary>
    Function generate_Id() As String
        Dim id As String
        Dim cmd As New SqlCommand("select max(slno) from amc_details ", con.sqlcon())
        Dim obj As Object = cmd.ExecuteScalar()
        If obj Is System.DBNull.Value Then
            id = "1"
        Else
            Dim sid As String = obj
            id = sid + 1
        End If
        cmd.Connection.Close()
        Return id
    End Function

    ''' <summary>
    ''' Next contract number: the highest numeric amc_no plus one, or "1" when there is none.
    ''' Public because the machine sale screen numbers its warranty entries with it.
    ''' </summary>
    Public Function generateAMC_Id() As String
        Dim id As String
        Dim cmd As New SqlCommand("select max(cast(amc_no as int))+1 from AMC_DETAILS", con.sqlcon())
        Dim obj As Object = cmd.ExecuteScalar()
        If obj Is System.DBNull.Value Then
            id = "1"
        Else
            id = obj.ToString()
        End If
        cmd.Connection.Close()
        Return id
    End Function

    ''' <summary>
    ''' Next id among the 'Amc' other expenses: max(slno) + 1, or "1". The caller prefixes "ca".
    ''' </summary>
    Function generate_otherexp_Id() As String
        Dim id As String
        Dim cmd As New SqlCommand("select max(slno) from other_expenses where type='Amc'", con.sqlcon())
        Dim obj As Object = cmd.ExecuteScalar()
        If obj Is System.DBNull.Value Then
            id = "1"
        Else
            Dim sid As String = obj
            id = sid + 1
        End If
        cmd.Connection.Close()
        Return id
    End Function
#End Region

#Region "contract writes (inside the caller's transaction)"
    Function updateamc(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal fromdate As Date, ByVal amcamount As Double, ByVal withspare As String, ByVal amcstatus As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Return amc.updateamc(company, model, meslno, fromdate, amcamount, withspare, amcstatus, con1, trans)
    End Function

    ''' <summary>
    ''' Cancels every live line of the contract in txtAmcNo. Returns the number of lines cancelled.
    ''' </summary>
    Function removeamc(ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update amc_details set status=1 where amc_no=@amc_no and status=0", con1, trans)
        cmd.Parameters.Add("@amc_no", SqlDbType.VarChar, 200).Value = txtAmcNo.Text.Trim
        Return cmd.ExecuteNonQuery()
    End Function

    Function updateamcdetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Return ch.updateamcdetails(company, model, meslno, con1, trans)
    End Function
#End Region

#Region "events"
    ''' <summary>
    ''' Adds the machine in the make/model/serial boxes to the contract grid. A machine already on
    ''' file keeps its machine ID; an empty ID gets a new one on Submit.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        If txtcompanym.Text.Trim = "" Then
            MsgBox("Please enter company", MsgBoxStyle.Information, "Company")
            txtcompanym.Focus()
            Exit Sub
        End If
        If txtmodelm.Text.Trim = "" Then
            MsgBox("Please enter model", MsgBoxStyle.Information, "Model")
            txtmodelm.Focus()
            Exit Sub
        End If
        If txtslnom.Text.Trim = "" Then
            MsgBox("Please enter meslno", MsgBoxStyle.Information, "MeSlNo")
            txtslnom.Focus()
            Exit Sub
        End If
        For i As Integer = 0 To Dgv1.Rows.Count - 1
            If Dgv1.Rows(i).Cells("colCompany").Value = txtcompanym.Text.Trim.ToUpper And Dgv1.Rows(i).Cells("colModelm").Value = txtmodelm.Text.Trim.ToUpper And Dgv1.Rows(i).Cells("colMSl").Value = txtslnom.Text.Trim.ToUpper Then
                MsgBox("This machine is already added", MsgBoxStyle.Information)
                txtslnom.Focus()
                Exit Sub
            End If
        Next
        lblOldMachineID.Text = FetchMachineID(txtcompanym.Text.Trim, txtmodelm.Text.Trim, txtslnom.Text.Trim)
        Dim n As Integer = Dgv1.Rows.Add()
        Dgv1.Rows(n).Cells("colsl").Value = n + 1
        Dgv1.Rows(n).Cells("colRemove").Value = "Remove"
        Dgv1.Rows(n).Cells("colCompany").Value = txtcompanym.Text.Trim.ToUpper
        Dgv1.Rows(n).Cells("colModelm").Value = txtmodelm.Text.Trim.ToUpper
        Dgv1.Rows(n).Cells("colMSl").Value = txtslnom.Text.Trim.ToUpper
        Dgv1.Rows(n).Cells("colMachineID").Value = lblOldMachineID.Text
        Dgv1.Rows(n).Cells("colOldorNew").Value = IIf(chkStatus.Checked, "Old", "New")
        ' The machines of one contract are either all the customer's own or all new ones; Clear
        ' empties the grid and frees the choice again.
        chkStatus.Enabled = False
        txtslnom.Text = ""
        txtslnom.Focus()
    End Sub

    ''' <summary>
    ''' The Remove button column drops that machine from the contract grid and renumbers the rest.
    ''' </summary>
    Private Sub Dgv1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv1.CellContentClick
        If e.RowIndex < 0 OrElse e.ColumnIndex <> Dgv1.Columns("colRemove").Index Then Exit Sub
        Dgv1.Rows.RemoveAt(e.RowIndex)
        For i As Integer = 0 To Dgv1.Rows.Count - 1
            Dgv1.Rows(i).Cells("colsl").Value = i + 1
        Next
        If Dgv1.Rows.Count = 0 Then
            chkStatus.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Switches the search to all customers; Label2 switches back to the AMC customers.
    ''' </summary>
    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click
        dgv.Rows.Clear()
        GroupBox4.Enabled = False
        grpnameall.Enabled = True
        txtcnameall.Enabled = True
        txtcname.Clear()
        txtcnameall.Clear()
        txtcnameall.Focus()
    End Sub

    Private Sub btnAddnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddnew.Click
        machinemaster.Show()
        Me.Hide()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        amccreation_Load(sender, e)
        btnrenew.Enabled = True
    End Sub

    ''' <summary>
    ''' Ticking it lists the customer's own serial numbers for the chosen make and model.
    ''' </summary>
    Private Sub chkStatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStatus.CheckedChanged
        chkStatus_Leave(sender, e)
    End Sub

    Private Sub cmbSearch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSearch.Leave
        cmbSearch.Visible = False
    End Sub

    ''' <summary>
    ''' Loads the contract picked from the Ctrl+F list for reprint, modify or remove.
    ''' </summary>
    Private Sub cmbSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSearch.SelectedIndexChanged
        Try
            If cmbSearch.Text.Trim = "" Then Exit Sub
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select customer,place,phone,address,CustID,fromdate,total_amt,withspare,servicestatus,company,model,meslno,Machine_ID,OldNew,CheckStatus,slno from amc_details where status=0 and amc_no=@amc_no order by slno", con.dupcon)
            da.SelectCommand.Parameters.Add("@amc_no", SqlDbType.VarChar, 200).Value = cmbSearch.Text.Trim
            da.Fill(dt)
            da.SelectCommand.Connection.Close()
            If dt.Rows.Count = 0 Then Exit Sub
            Dim r As DataRow = dt.Rows(0)
            txtAmcNo.Text = cmbSearch.Text.Trim
            txtcnamem.Text = IIf(IsDBNull(r("customer")), "", r("customer"))
            txtplace.Text = IIf(IsDBNull(r("place")), "", r("place"))
            txtphone.Text = IIf(IsDBNull(r("phone")), "", r("phone"))
            txtAddress.Text = IIf(IsDBNull(r("address")), "", r("address"))
            txtSCustID.Text = IIf(IsDBNull(r("CustID")), "", r("CustID"))
            If Not IsDBNull(r("fromdate")) Then dtpdate.Value = r("fromdate")
            txtamount.Text = IIf(IsDBNull(r("total_amt")), "0", r("total_amt"))
            If IIf(IsDBNull(r("withspare")), "", r("withspare")) = rb2.Text Then
                rb2.Checked = True
            Else
                rb1.Checked = True
            End If
            ' Contracts written here carry no service status; those made by a machine sale do.
            lblServiceStatus.Text = IIf(IsDBNull(r("servicestatus")) OrElse r("servicestatus") = "", "No", r("servicestatus"))
            lblSlNo.Text = r("slno")
            chkStatus.Checked = IIf(IsDBNull(r("CheckStatus")), False, r("CheckStatus"))
            Dgv1.Rows.Clear()
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim n As Integer = Dgv1.Rows.Add()
                Dgv1.Rows(n).Cells("colsl").Value = n + 1
                Dgv1.Rows(n).Cells("colRemove").Value = "Remove"
                Dgv1.Rows(n).Cells("colCompany").Value = dt.Rows(i)("company")
                Dgv1.Rows(n).Cells("colModelm").Value = dt.Rows(i)("model")
                Dgv1.Rows(n).Cells("colMSl").Value = dt.Rows(i)("meslno")
                Dgv1.Rows(n).Cells("colMachineID").Value = IIf(IsDBNull(dt.Rows(i)("Machine_ID")), "", dt.Rows(i)("Machine_ID"))
                Dgv1.Rows(n).Cells("colOldorNew").Value = IIf(IsDBNull(dt.Rows(i)("OldNew")), "", dt.Rows(i)("OldNew"))
            Next
            chkStatus.Enabled = False
            btnrenew.Enabled = False
            btnModify.Enabled = True
            btnRemove.Enabled = True
            btnprint.Enabled = True
            cmbSearch.Visible = False
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Once the customer grid is emptied, the customer ID can be typed again.
    ''' </summary>
    Private Sub dgv_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgv.RowsRemoved
        If dgv.Rows.Count = 0 Then
            txtSCustID.Enabled = True
        End If
    End Sub

    Private Sub rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged

    End Sub

    Private Sub txtSCustID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSCustID.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnrenew.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtamount.Focus()
        End If
    End Sub

    Private Sub txtSCustID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSCustID.TextChanged

    End Sub

    Private Sub txtamount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtamount.TextChanged

    End Sub

    Private Sub txtphone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtphone.TextChanged

    End Sub
#End Region

End Class
