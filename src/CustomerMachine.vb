' Lists a customer's active machines and starts stamping entry or a printout from that list. On
' load it queries customer_records rows with status 0 for the name and place in the text boxes,
' fills the grid, and adds capacity and sensitivity per row through ch. The print button copies
' the grid and customer fields into a DataTable for custmachine. Clicking the Add_To_Stamping cell
' checks stamping_details for that machine and, if none is active, opens OldCustomerEntry
' prefilled in modify mode.
Imports System.Data.SqlClient
Public Class CustomerMachine
    Dim con As New connectionclass
    Dim con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Used once per loaded row to look up capacity and sensitivity from company and model.
    ''' </summary>
    Dim ch As New customerhistoryclass

    Private Sub CustomerMachine_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim dt As New DataTable
            ' Load reads txtName and txtplace, so callers must fill them before the form first
            ' loads. Select-list positions 0–6 are read by index below, so reordering them
            ' misroutes values.
            Dim da As New SqlDataAdapter("select company, model , meslno,cst,tin,address,machine_id from customer_records where status=0 and name=@name and place=@place   ", con.dupcon())
            da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = txtName.Text.Trim
            da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = txtplace.Text.Trim
            da.Fill(dt)
            ' Clearing first keeps each newly added row at dgv.Rows(i).
            dgv.Rows.Clear()
            For i = 0 To dt.Rows.Count - 1
                dgv.Rows.Add()
                dgv.Rows(i).Cells(0).Value = i + 1
                dgv.Rows(i).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(i).Cells("colcst").Value = dt.Rows(i)(3)
                dgv.Rows(i).Cells("coltin").Value = dt.Rows(i)(4)
                dgv.Rows(i).Cells("colAddress").Value = dt.Rows(i)(5)
                ' This fixed label sits in column 6, the column dgv_CellContentClick reacts to.
                dgv.Rows(i).Cells(6).Value = "Add_To_Stamping"
                dgv.Rows(i).Cells("colMachineID").Value = dt.Rows(i)(6)
                ' A failed lookup, such as a DBNull company making CStr throw or an array shorter
                ' than two, only leaves cells 4 and 5 blank and keeps the row.
                Try
                    Dim arr = ch.fetchcapacityandsensitivity(CStr(dt.Rows(i)(0)), CStr(dt.Rows(i)(1)))
                    dgv.Rows(i).Cells(4).Value = arr(0)
                    dgv.Rows(i).Cells(5).Value = arr(1)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception
            ' An error here stops filling; rows already added stay in the grid.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Btnprnt_Click(sender As System.Object, e As System.EventArgs) Handles Btnprnt.Click
        If dgv.Rows.Count > 0 Then
            Dim dt As New DataTable
            dt.Columns.Add("Name")
            dt.Columns.Add("Place")
            dt.Columns.Add("Phone")
            dt.Columns.Add("CustID")
            dt.Columns.Add("Company")
            dt.Columns.Add("Model")
            dt.Columns.Add("Meslno")
            dt.Columns.Add("Capacity")
            ' Each grid row becomes one report row, repeating the customer fields from the text
            ' boxes.
            For i = 0 To dgv.Rows.Count - 1
                dt.Rows.Add()
                dt.Rows(i)("Name") = txtName.Text.Trim
                dt.Rows(i)("Place") = txtplace.Text.Trim
                dt.Rows(i)("Phone") = txtphone.Text.Trim
                dt.Rows(i)("CustID") = txtCustID.Text.Trim
                dt.Rows(i)("Company") = dgv.Rows(i).Cells("Colcompany").Value
                dt.Rows(i)("Model") = dgv.Rows(i).Cells("Colmodel").Value
                dt.Rows(i)("Meslno") = dgv.Rows(i).Cells("Colmeslno").Value
                dt.Rows(i)("Capacity") = dgv.Rows(i).Cells("Colcapacity").Value
            Next
            ' The table is handed over before Show, so the target form has it when displayed.
            custmachine.custmachinedetaills(dt)
            custmachine.Show()
        End If

    End Sub

    Private Sub txtplace_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtplace.TextChanged

    End Sub

    Private Sub dgv_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        If e.ColumnIndex = 6 Then
            Dim Cmdcheckstmg As New SqlCommand("select * from stamping_details where machine_id=@MachineID  and status=0", con.dupcon())
            ' CurrentRow is the row just clicked, so its hidden machine id selects the check.
            Cmdcheckstmg.Parameters.Add("@MachineID", SqlDbType.VarChar, 500).Value = dgv.CurrentRow.Cells("colMachineID").Value
            Dim drStamp As SqlDataReader
            drStamp = Cmdcheckstmg.ExecuteReader()
            Dim StampDetailsExist As Boolean
            If drStamp.HasRows = True Then
                StampDetailsExist = True
            Else
                StampDetailsExist = False
            End If
            ' The reader is closed before deciding, so nothing else runs while it is open.
            drStamp.Close()
            ' An active stamping record for this machine blocks a second entry.
            If StampDetailsExist = True Then
                MsgBox("Stamping Details already exist", MsgBoxStyle.Information)
                Exit Sub
            End If
            OldCustomerEntry.txtcnamem.Text = txtName.Text
            OldCustomerEntry.txtaddress.Text = CStr(dgv.CurrentRow.Cells("colAddress").Value)
            OldCustomerEntry.txtplace.Text = txtplace.Text
            OldCustomerEntry.txtphone.Text = txtphone.Text
            OldCustomerEntry.txttin.Text = CStr(dgv.CurrentRow.Cells("coltin").Value)
            OldCustomerEntry.txtcst.Text = CStr(dgv.CurrentRow.Cells("colcst").Value)
            OldCustomerEntry.MdiParent = master1
            OldCustomerEntry.CustType = "Exel"
            OldCustomerEntry.Show()
            OldCustomerEntry.Location = New System.Drawing.Point(0, 0)
            OldCustomerEntry.WindowState = FormWindowState.Normal
            ' The entry form opens for modifying: Modify enabled, Submit disabled.
            OldCustomerEntry.btnModify.Enabled = True
            OldCustomerEntry.BtnSubmit.Enabled = False
            ' These are set after Show, so values the entry form's own load gives these controls
            ' are overwritten.
            OldCustomerEntry.cbocompany.Text = CStr(dgv.CurrentRow.Cells(1).Value)
            OldCustomerEntry.cbomodel.Text = CStr(dgv.CurrentRow.Cells(2).Value)
            OldCustomerEntry.txtslnom.Text = CStr(dgv.CurrentRow.Cells(3).Value)
            OldCustomerEntry.lblCom.Text = CStr(dgv.CurrentRow.Cells(1).Value)
            OldCustomerEntry.lblModel.Text = CStr(dgv.CurrentRow.Cells(2).Value)
            OldCustomerEntry.lblMeSlno.Text = CStr(dgv.CurrentRow.Cells(3).Value)
            ' The machine id reaches the entry form only through this label.
            OldCustomerEntry.lblMachineID.Text = CStr(dgv.CurrentRow.Cells("colMachineID").Value)
        End If

    End Sub
End Class
