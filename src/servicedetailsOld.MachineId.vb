' Reads and updates the database values a service-details form needs: the spare quantity already
' recorded for a receipt, whether incentives are shown, and a machine identifier. FetchMachineID
' looks in stamping records first and falls back to customer records. OldQty opens con1 only when
' it is closed and closes it afterwards. FetchMachineID runs its commands on con.sqlcon without
' opening it, so that connection must already be open. Machine numbers come from a counter table:
' GenerateMachineID reads it, and UpdateMachineID increments it inside the trans transaction on
' con1.
Imports System.Data.SqlClient

Partial Public Class servicedetailsOld

    Inherits System.Windows.Forms.Form

    'Fetch the old qty of the spare for this receipt
    Private Function OldQty() As Integer
        ' Calling Open on a connection that is already open throws, so it is opened only when
        ' closed.
        If con1.State = ConnectionState.Closed Then
            con1.Open()
        End If
        Dim adp As SqlDataAdapter
        Dim dt As DataTable = New DataTable()
        Dim qty As Integer
        ' Category, subcategory, spare and batch code are trimmed and upper-cased before matching,
        ' but the receipt number is only trimmed.
        adp = New SqlDataAdapter("select qty from sevicespare_details where category=@category and subcategory=@subcategory and spare=@itemname and batchcode=@batchcode and receiptno=@cno ", con1)
        adp.SelectCommand.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = cmbCategory.Text.Trim().ToUpper
        adp.SelectCommand.Parameters.Add("@Subcategory", SqlDbType.VarChar, 500).Value = cmbSubcategory.Text.Trim().ToUpper
        adp.SelectCommand.Parameters.Add("@Itemname", SqlDbType.VarChar, 500).Value = cmbspare.Text.Trim().ToUpper
        adp.SelectCommand.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = cbobcode.Text.Trim().ToUpper
        adp.SelectCommand.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = txtComplaintRegno.Text.Trim()
        adp.Fill(dt)
        con1.Close()
        ' With no matching row, qty keeps the Integer default, so the method returns 0; with
        ' several rows, only the first is used.
        If dt.Rows.Count > 0 Then
            qty = CInt(dt.Rows(0).Item(0))
        End If
        Return qty
    End Function
    Private Sub txtIncentive_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIncentive.KeyDown
        ' Pressing Enter moves focus to bntcompleted when it is enabled, otherwise to btnModify.
        If e.KeyCode = Keys.Return Then
            If bntcompleted.Enabled = True Then
                bntcompleted.Focus()
            Else
                btnModify.Focus()
            End If

        End If
    End Sub

    Private Sub txtIncentive_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIncentive.TextChanged

    End Sub

    Private Sub txtfyear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfyear.TextChanged

    End Sub
    'Show incentives yes or no 
    Private Function Enable_Incentive() As Boolean
        Dim flag As Boolean
        Dim datareader As SqlDataReader = Nothing
        Try
            If con.dupcon().State = ConnectionState.Closed Then
                con.dupcon().Open()
            End If
            Dim cmd As New SqlCommand("select show_incentive from companymaster ", con.sqlcon())
            datareader = cmd.ExecuteReader()
            ' Every row overwrites flag, so the last row's show_incentive wins; with no rows the
            ' method returns False.
            While (datareader.Read())
                flag = CBool(datareader(0))
            End While
            datareader.Close()
            con.dupcon().Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            If datareader IsNot Nothing Then datareader.Close()

        End Try

        Return flag
    End Function
    'Fetch MachineId 
    Public Function FetchMachineID(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Dim Machineid As String
        Dim cmd2 As SqlCommand
        Dim dataread2 As SqlDataReader
        Dim cmd1 As New SqlCommand("select machine_id from stamping_details where status=0 and company=@COMPANY and model=@model and status=0 and meslno=@slno", con.sqlcon)
        cmd1.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd1.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd1.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno
        Dim dataread1 As SqlDataReader = cmd1.ExecuteReader()
        ' When several rows match, the last one read is returned.
        While dataread1.Read()
            Machineid = CStr(dataread1.Item(0))
        End While
        dataread1.Close()
        ' In Visual Basic, Nothing compares equal to "", so the fallback query also runs when the
        ' stamping lookup found no row and Machineid was never assigned.
        If Machineid = "" Then
            cmd2 = New SqlCommand("select machine_id from customer_records where status=0 and company=@COMPANY and model=@model and status=0 and meslno=@slno", con.sqlcon)
            cmd2.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            cmd2.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            cmd2.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno
            dataread2 = cmd2.ExecuteReader()
            While dataread2.Read()
                Machineid = CStr(dataread2.Item(0))
            End While
            dataread2.Close()
        End If
        Return Machineid
    End Function

    Private Function UpdateMachineID() As Integer
        ' Without a WHERE clause, every row of machineid is incremented; the command joins trans,
        ' so it commits or rolls back with the rest of that transaction.
        Dim machine As SqlCommand = New SqlCommand("update  machineid set no=no+1 ", con1, trans)
        Dim a As Integer = machine.ExecuteNonQuery()
    End Function

    Private Function GenerateMachineID() As Integer
        Dim machine As SqlCommand = New SqlCommand("select no from machineid  ", con.dupcon)

        ' IIf evaluates both arguments, so ExecuteScalar runs twice. A DBNull value gives 1. When
        ' there are no rows, ExecuteScalar returns Nothing, IsDBNull is False, and CInt(Nothing)
        ' yields 0.
        Dim Num As Integer = CInt(IIf(Not IsDBNull(machine.ExecuteScalar), machine.ExecuteScalar, 1))

        Return Num
    End Function

End Class
