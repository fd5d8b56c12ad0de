Imports System.Data
Imports System.Data.SqlClient
''' <summary>
''' Stock return list: the machines brought back into stock by machineStockTransfer, whose
''' STOCKTRANSFER_DETAILS rows carry type 'SR' (transfers out are 'ST').
''' </summary>
Public Class MachineStockReturnReport
    Dim con As New connectionclass
    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        loadgrid()
    End Sub
    Function loadstockreturndetails(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("SELECT   purpose, Name, Transdate, make, model,  meslno  FROM STOCKTRANSFER_DETAILS where transdate between @from and @to and status=0 and type='SR'", con.sqlcon)
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 500).Value = fromdate
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 500).Value = todate
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        Return dt
    End Function
    Sub loadgrid()
        dgv.Rows.Clear()
        Dim dt As New DataTable
        dt = loadstockreturndetails(CDate(dtp1.Text.Trim), CDate(Dtp2.Text.Trim))
        For i As Integer = 0 To dt.Rows.Count - 1
            dgv.Rows.Add()
            dgv.Rows(i).Cells("colItemSlno").Value = i + 1
            dgv.Rows(i).Cells("colPurpose").Value = dt.Rows(i).Item(0)
            dgv.Rows(i).Cells("colName").Value = dt.Rows(i).Item(1)
            dgv.Rows(i).Cells("colDate").Value = dt.Rows(i).Item(2)
            dgv.Rows(i).Cells("colMake").Value = dt.Rows(i).Item(3)
            dgv.Rows(i).Cells("colModel").Value = dt.Rows(i).Item(4)
            dgv.Rows(i).Cells("colMeSlno").Value = dt.Rows(i).Item(5)
        Next
    End Sub

    Private Sub dtp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged
        loadgrid()
    End Sub

    Private Sub Dtp2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dtp2.ValueChanged
        loadgrid()
    End Sub

End Class
