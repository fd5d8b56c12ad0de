Imports System.Data.SqlClient
Partial Public Class machinepurchaseentryvb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The machineid counter (DBNull gives 1), as in StampingRequest and servicedetails.
    ''' </summary>
    Private Function GenerateMachineID() As Integer
        ' The IIf function evaluates all of its arguments, so the query runs twice on every call.
        ' When the table has no row, ExecuteScalar returns Nothing, IsDBNull is False, and the
        ' result converts to 0. The counter is only read here, so repeated Add clicks show the
        ' same ID until UpdateMachineID runs.
        Dim cmd As New SqlCommand("select no from machineid  ", con.dupcon)
        Return IIf(IsDBNull(cmd.ExecuteScalar) = False, cmd.ExecuteScalar, 1)
    End Function
    ''' <summary>
    ''' Moves the counter on inside the save's transaction (con1/trans).
    ''' </summary>
    Private Function UpdateMachineID() As Integer
        ' The update has no WHERE clause, so every row of machineid is incremented. The return
        ' value is the affected row count. Because it runs on con1 inside trans, rolling back the
        ' save also undoes the increment.
        Dim cmd As New SqlCommand("update  machineid set no=no+1 ", con1, trans)
        Return cmd.ExecuteNonQuery
    End Function

    Function getoeid(ByVal id As String) As String
        Return oe.getoeid(id)
    End Function

    Function getchequestatussearch(ByVal bankname As String, ByVal branch As String, ByVal accno As String, ByVal chno As String) As String
        Dim cn As SqlConnection = con.dupcon
        ' The function's result is assigned by name, so the close on the next line still runs
        ' before the function returns.
        getchequestatussearch = bank.getchequestatus(bankname, branch, accno, chno, cn, Nothing)
        cn.Close()
    End Function

    ''' <summary>
    ''' "exist" when the machine has left stock: sold (soldstatus=1) or returned (status=1).
    ''' </summary>
    Function checksoldstatus(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        Dim cmd As New SqlCommand("select count(*) from machine_stock where company=@company and model=@model and meslno=@meslno and (soldstatus=1 or status=1)", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        ' A count of any matching row is enough; duplicates of the same machine all count as one
        ' "exist".
        Dim n As Integer = cmd.ExecuteScalar
        ' Closes the shared connection after the scalar read, as the other helpers do.
        cmd.Connection.Close()
        If n > 0 Then Return "exist"
        Return "notexist"
    End Function

    ''' <summary>
    ''' 1 when a live stamping row of the machine is stamped (PurchaseReturn.checkstampstatus).
    ''' </summary>
    Function checkstampstatus(ByVal company As String, ByVal model As String, ByVal meslno As String) As Integer
        Dim value As Integer
        Dim cmd As New SqlClient.SqlCommand("select stampstatus from stamping_details where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
        ' When several live rows match, a single stamped one sets value to 1 and later rows never
        ' reset it. With no rows, value stays 0.
        While rdr.Read = True
            If rdr(0) = True Then
                value = 1
            End If
        End While
        rdr.Close()
        cmd.Connection.Close()
        Return value
    End Function

    ''' <summary>
    ''' True when any grid machine (cells 2, 3, 4) has a live stock transfer row.
    ''' </summary>
    Function IsTransferExist() As Boolean
        Dim cn As SqlConnection = con.sqlcon
        Try
            ' Stops at Count - 2 so the grid's blank new-row placeholder is never queried. A new
            ' command is built for each row.
            For r As Integer = 0 To dgv.Rows.Count - 2
                Dim cmd As New SqlCommand("select count(*) from STOCKTRANSFER_DETAILS where make=@make and model=@model and meslno=@meslno and status=0", cn)
                cmd.Parameters.Add("@make", SqlDbType.VarChar, 500).Value = dgv.Rows(r).Cells(2).Value
                cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = dgv.Rows(r).Cells(3).Value
                cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = dgv.Rows(r).Cells(4).Value
                ' Returning from inside Try still runs the Finally block, so the connection is
                ' closed on every exit.
                If cmd.ExecuteScalar > 0 Then Return True
            Next
        Finally
            cn.Close()
        End Try
        Return False
    End Function

    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        ' Enter moves forward to the purchase price, and Escape moves back to the model.
        If e.KeyCode = Keys.Enter Then
            txtPPrice.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            cbomodel.Focus()
        End If
    End Sub

    Private Sub txtTIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTIN.KeyDown
        ' Enter moves forward to the salesman, and Escape moves back to the place.
        If e.KeyCode = Keys.Enter Then
            txtSalesman.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtplace.Focus()
        End If
    End Sub
End Class
