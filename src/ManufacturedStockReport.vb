''' <summary>
''' Shows manufactured stock that is still in hand, within a date range, in a grid, and can pass the
''' grid to a print form. The load event, the two search boxes and the two date pickers all call
''' loadgrid, and the option it gets picks one of three queries. Each query uses the shared
''' connection: it opens it if closed, fills a DataTable and closes it again. loadgrid then copies
''' the rows into dgv and adds up the quantities. Btnprnt_Click reads dgv rather than the database,
''' so it prints whatever the last reload left.
''' </summary>
Public Class ManufacturedStockReport
    Dim con As New connectionclass
    Private Sub ManufacturedStockReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadgrid("load")
    End Sub
    ''' <summary>
    ''' An opt other than "company", "model" or "load" leaves the table empty, so the grid ends up
    ''' cleared with a total of 0. The date pickers' Text is passed where the fetch functions take
    ''' Date, so it is converted implicitly.
    ''' </summary>
    Sub loadgrid(ByVal opt As String)
        Dim table As New DataTable
        Dim sino As Integer
        Dim i As Integer
        dgv.Rows.Clear()
        txtTotQty.Text = 0
        table.Clear()
        If opt = "company" Then
            table = fetchdetailsmachineforloadgridbybrand(txtsearchcompany.Text.Trim, dtpFrom.Text.Trim, dtpTo.Text.Trim)
        ElseIf opt = "model" Then
            table = fetchdetailsmachineforloadgridbymodel(txtItemGroup.Text.Trim, dtpFrom.Text.Trim, dtpTo.Text.Trim)
        ElseIf opt = "load" Then
            table = fetchdetailsmachineforloadgrid(dtpFrom.Text.Trim, dtpTo.Text.Trim)
        End If

        ' Row i is written by index, which lines up only because the grid was cleared first and
        ' Rows.Add puts each new row after the rows already added. Column 5 holds mid and is shown
        ' as the batch code.
        For i = 0 To table.Rows.Count - 1
            sino = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows.Item(i).Cells("colmecode").Value = table.Rows.Item(i).Item(0)
            dgv.Rows.Item(i).Cells("colmake").Value = table.Rows.Item(i).Item(1)
            dgv.Rows.Item(i).Cells("colmodel").Value = table.Rows.Item(i).Item(2)
            dgv.Rows.Item(i).Cells("colCapacity").Value = table.Rows.Item(i).Item(3)
            dgv.Rows.Item(i).Cells("colQty").Value = table.Rows.Item(i).Item(4)
            dgv.Rows.Item(i).Cells("colBatchCode").Value = table.Rows.Item(i).Item(5)
            ' Running total kept as text: with quantities 3 and 5 it goes 0, then 3, then 8.
            txtTotQty.Text = Val(txtTotQty.Text.Trim) + (table.Rows.Item(i).Item(4))
        Next

    End Sub

    ''' <summary>
    ''' Unfiltered query: only rows with status 0 and a positive qty. BETWEEN includes both ends, so
    ''' rows stamped on fromdate or todate are kept.
    ''' </summary>
    Function fetchdetailsmachineforloadgrid(ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim table As New DataTable
        Dim adapt As SqlClient.SqlDataAdapter
        Dim strsql As String
        strsql = "SELECT  machinecode, machinename, model, capacity, qty,mid   FROM   MANUFACTURINGMASTER  WHERE (status = 0) AND (qty > 0) And mdate between @from and @to"
        adapt = New SqlClient.SqlDataAdapter(strsql, con.sqlcon)
        adapt.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = fromdate
        adapt.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = todate
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        adapt.Fill(table)
        con.sqlcon.Close()
        Return table
    End Function
    Function fetchdetailsmachineforloadgridbybrand(ByVal company As String, ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim table As New DataTable
        Dim adapt As SqlClient.SqlDataAdapter
        Dim strsql As String
        ' This filter has the same qty > 0 test as the unfiltered load. The "%" makes it a prefix
        ' match, so empty text matches every make.
        strsql = "SELECT  machinecode, machinename, model, capacity, qty,mid FROM MANUFACTURINGMASTER  WHERE     (status = 0) AND (qty > 0) and machinename like @company And mdate between @from and @to"
        adapt = New SqlClient.SqlDataAdapter(strsql, con.sqlcon)
        adapt.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 250).Value = company & "%"
        adapt.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = fromdate
        adapt.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = todate
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        adapt.Fill(table)
        con.sqlcon.Close()
        Return table
    End Function
    ''' <summary>
    ''' Same filter as the unfiltered query, plus a prefix match on model; the parameter order does
    ''' not matter because they are bound by name.
    ''' </summary>
    Function fetchdetailsmachineforloadgridbymodel(ByVal model As String, ByVal fromdate As Date, ByVal todate As Date) As DataTable
        Dim table As New DataTable
        Dim adapt As SqlClient.SqlDataAdapter
        Dim strsql As String
        strsql = "SELECT  machinecode, machinename, model, capacity, qty,MID   FROM   MANUFACTURINGMASTER  WHERE     (status = 0) AND (qty > 0) and model like @model And mdate between @from and @to"
        adapt = New SqlClient.SqlDataAdapter(strsql, con.sqlcon)
        adapt.SelectCommand.Parameters.Add("@from", SqlDbType.DateTime).Value = fromdate
        adapt.SelectCommand.Parameters.Add("@to", SqlDbType.DateTime).Value = todate
        adapt.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 250).Value = model & "%"
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        adapt.Fill(table)
        con.sqlcon.Close()
        Return table
    End Function

    ''' <summary>
    ''' Runs a full query on every keystroke, and the search uses the current date range.
    ''' </summary>
    Private Sub txtsearchcompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsearchcompany.TextChanged
        loadgrid("company")
    End Sub

    Private Sub txtItemGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemGroup.TextChanged
        loadgrid("model")
    End Sub

    ''' <summary>
    ''' A date change always goes back to the unfiltered query, so any text in the search boxes
    ''' stops applying until it is edited again.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        loadgrid("load")
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        loadgrid("load")
    End Sub

    Private Sub Btnprnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprnt.Click
        If dgv.Rows.Count > 0 Then
            Dim tq As Integer
            ' Turning off the blank new-row placeholder keeps it out of the copy. It stays off
            ' afterwards, so later reloads have no placeholder row either.
            dgv.AllowUserToAddRows = False
            ' Only make, model, qty and batch code are sent to print. These columns have no type
            ' given, so they hold the values as strings.
            Dim dt As New DataTable
            dt.Columns.Add("Make")
            dt.Columns.Add("Model")
            dt.Columns.Add("Qty")
            dt.Columns.Add("Batchcode")
            For tq = 0 To dgv.Rows.Count - 1
                dt.Rows.Add()
                dt.Rows(tq).Item("Make") = dgv.Rows(tq).Cells("colmake").Value
                dt.Rows(tq).Item("Model") = dgv.Rows(tq).Cells("colmodel").Value
                dt.Rows(tq).Item("Qty") = dgv.Rows(tq).Cells("colQty").Value
                dt.Rows(tq).Item("Batchcode") = dgv.Rows(tq).Cells("colBatchCode").Value
            Next
            ' The table is handed to the print form before it is shown, so the form has its data
            ' when it appears.
            manufacturedprint.manufacturestock(dt)
            manufacturedprint.Show()
        End If
    End Sub
End Class
