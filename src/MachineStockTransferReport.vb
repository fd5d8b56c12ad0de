' Shows the stock transfer rows that fall between two picked dates in a grid. Clicking search or
' changing either date picker calls loadgrid. It reads both dates and passes them to
' loadstocktransferdetails, which queries rows with status 0 and type 'ST'. The rows are then
' copied into the grid by column position.
Imports System.Data
Imports System.Data.SqlClient
Public Class MachineStockTransferReport
    Dim con As New connectionclass
    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        loadgrid()
    End Sub
    ''' <summary>
    ''' Opens the shared connection only when it is closed and closes it after Fill. The columns
    ''' come back in SELECT order, which loadgrid's item indexes depend on.
    ''' </summary>
    Overridable Function loadstocktransferdetails(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("SELECT   purpose, Name, Transdate, make, model,  meslno  FROM STOCKTRANSFER_DETAILS where transdate between @from and @to and status=0 and type='ST'", con.sqlcon)
        da.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime, 500).Value = fromdate
        da.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime, 500).Value = todate
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    Sub loadgrid()
        ' Clearing first makes a reload replace the rows, and keeps grid row i aligned with table
        ' row i.
        dgv.Rows.Clear()
        Dim dt As New DataTable

        ' Text holds only the picker's displayed date, so @to is moved to the last datetime tick
        ' of the end day. BETWEEN includes both ends, so the whole end day falls inside the range.
        dt = loadstocktransferdetails(CDate(dtp1.Text.Trim), CDate(Dtp2.Text.Trim).AddDays(1).AddMilliseconds(-3))
        For i As Integer = 0 To dt.Rows.Count - 1
            dgv.Rows.Add()
            ' The serial number is 1-based, so table row 2 shows 3.
            dgv.Rows(i).Cells("colItemSlno").Value = i + 1
            dgv.Rows(i).Cells("colPurpose").Value = dt.Rows(i).Item(0)
            dgv.Rows(i).Cells("colName").Value = dt.Rows(i).Item(1)
            dgv.Rows(i).Cells("colDate").Value = dt.Rows(i).Item(2)
            dgv.Rows(i).Cells("colMake").Value = dt.Rows(i).Item(3)
            dgv.Rows(i).Cells("colModel").Value = dt.Rows(i).Item(4)
            dgv.Rows(i).Cells("colMeSlno").Value = dt.Rows(i).Item(5)

        Next
    End Sub

    ''' <summary>
    ''' Each date change runs a new query, so the grid follows the pickers without a search click.
    ''' </summary>
    Private Sub dtp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged
        loadgrid()
    End Sub

    Private Sub Dtp2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dtp2.ValueChanged
        loadgrid()
    End Sub

End Class
