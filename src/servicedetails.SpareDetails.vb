' Loads the status-0 spare rows of one receipt into dgviewspares, and refreshes the form by
' rerunning its load handler. The loader uses the shared connection con.dupcon, opening it only
' when it is closed and leaving it open afterwards.
Imports System.Data.SqlClient
Partial Public Class servicedetails
    Inherits System.Windows.Forms.Form

    Sub loadservicesparedetails(ByVal receiptno As String)

        ' Clearing first makes each call replace the grid contents rather than append to them.
        dgviewspares.Rows.Clear()

        Dim cmd As New SqlCommand("SELECT itemcode, spare, qty, unitprice, taxamount, totalAmt, batchcode, receiptno, category,subcategory FROM SEVICESPARE_DETAILS WHERE(receiptno = @receiptno) and status=0", con.dupcon)
        cmd.Parameters.Add("@receiptno", SqlDbType.VarChar, 250).Value = receiptno
        Dim reader As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        reader = cmd.ExecuteReader
        If reader.HasRows Then
            Do While reader.Read
                ' idx is read before Add because the added row takes the placeholder's index. For
                ' example, with 3 filled rows, NewRowIndex 3 becomes the new row.
                Dim idx As Integer = dgviewspares.NewRowIndex
                dgviewspares.Rows.Add()
                dgviewspares.Rows(idx).Cells("colcode").Value = reader(0)
                dgviewspares.Rows(idx).Cells("colSpare").Value = reader(1)
                dgviewspares.Rows(idx).Cells("colqty").Value = reader(2)
                dgviewspares.Rows(idx).Cells("colup").Value = reader(3)
                dgviewspares.Rows(idx).Cells("coltax").Value = reader(4)
                dgviewspares.Rows(idx).Cells("coltamt").Value = reader(5)
                dgviewspares.Rows(idx).Cells("colBatchcode").Value = reader(6)
                ' Column 7, receiptno, is selected but not shown.
                dgviewspares.Rows(idx).Cells("colCategory").Value = reader(8)
                dgviewspares.Rows(idx).Cells("colSubCategory").Value = reader(9)
            Loop
        End If
        ' Closing the reader frees the shared connection for its next command.
        reader.Close()

    End Sub
    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        clear()
        ' The form is cleared before the load handler runs, so the reload starts from reset state.
        Call assignwork_Load(sender, e)
        bntcompleted.Enabled = True
        dgviewspare.Enabled = True
    End Sub
End Class
