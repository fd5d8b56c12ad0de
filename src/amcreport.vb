''' <summary>
''' Shows a date-range report of records from amc_details with status 0 and amcstatus "With Amc",
''' one header row per amc_no, in the grid dgvH with a grand total in txttotal. Clicking the
''' "Select" cell of a header row fills dgvD with that record's company, model and meslno lines.
''' Changing either date picker rebuilds the header grid. LoadHeader passes SQL errors up, and its
''' callers then close the form and show login. The print button copies the header grid into a
''' DataTable and hands it to puraccntprint.
''' </summary>
Public Class amcreport
    Dim amc As New amcentryclass
    Dim con As New connectionclass
    Public TrnType As String

    ''' <summary>
    ''' The SqlException caught here comes from LoadHeader, which re-throws it.
    ''' </summary>
    Private Sub amcreport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            dtpFrom.Focus()
            LoadHeader()
        Catch ex As System.Data.SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Clears both grids and the total, queries the header rows for the picked date range, and adds
    ''' each row's total_amt into txttotal. SqlException is re-thrown so the calling event handler
    ''' can close the form; any other error is only shown in a message box.
    ''' </summary>
    Sub LoadHeader()
        Try
            Dim da As SqlClient.SqlDataAdapter
            Dim dt As New Data.DataTable
            Dim i, j As Integer
            Dim str As String
            dt.Rows.Clear()
            txttotal.Text = 0
            dgvH.Rows.Clear()
            dgvD.Rows.Clear()
            ' Both branches build the same query, so TrnType does not change the result.
            If TrnType = "" Then

                ' company, model and meslno come back as empty literals so the columns match the
                ' grid layout. The GROUP BY collapses the several detail rows of one amc_no into
                ' one header row.
                str = "select amc_no, customer,place,phone,'' company,'' model,'' meslno,fromdate,withspare,total_amt" & _
          " from amc_details where status=0 and (fromdate between @fromdate and @todate) and amcstatus=@amcstatus" & _
          " group by amc_no,customer,place,phone,fromdate,withspare,total_amt"

            Else

                str = "select amc_no, customer,place,phone,'' company,'' model,'' meslno,fromdate,withspare,total_amt" & _
            " from amc_details where status=0 and (fromdate between @fromdate and @todate) and amcstatus=@amcstatus" & _
            " group by amc_no,customer,place,phone,fromdate,withspare,total_amt"

            End If
            da = New SqlClient.SqlDataAdapter(str, con.sqlcon)
            ' ToShortDateString drops the time of day, so the range runs from midnight of the From
            ' date to midnight of the To date.
            da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = dtpFrom.Value.ToShortDateString
            da.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = dtpTo.Value.ToShortDateString
            da.SelectCommand.Parameters.Add("@amcstatus", SqlDbType.VarChar, 500).Value = "With Amc"


            ' The shared connection is opened only if it is closed, and it is closed again right
            ' after the fill.
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            con.sqlcon.Close()


            For j = 0 To dt.Rows.Count - 1
                i = dgvH.NewRowIndex
                dgvH.Rows.Add()
                ' amc_no goes into both cell 0 and colentryno. The "Select" text in cell 1 is what
                ' dgvH_CellContentClick checks before it loads details.
                dgvH.Rows(i).Cells(0).Value = IIf(IsDBNull(dt.Rows(j).Item(0)), "", dt.Rows(j).Item(0))
                dgvH.Rows(i).Cells("colentryno").Value = IIf(IsDBNull(dt.Rows(j).Item(0)), "", dt.Rows(j).Item(0))
                dgvH.Rows(i).Cells(1).Value = "Select"
                dgvH.Rows(i).Cells(2).Value = dt.Rows(j).Item(1)
                dgvH.Rows(i).Cells(3).Value = dt.Rows(j).Item(2)
                dgvH.Rows(i).Cells(4).Value = dt.Rows(j).Item(3)
                dgvH.Rows(i).Cells(5).Value = dt.Rows(j).Item(4)
                dgvH.Rows(i).Cells(6).Value = dt.Rows(j).Item(5)
                dgvH.Rows(i).Cells(7).Value = dt.Rows(j).Item(6)
                dgvH.Rows(i).Cells(8).Value = dt.Rows(j).Item(7)
                dgvH.Rows(i).Cells(9).Value = dt.Rows(j).Item(8)
                dgvH.Rows(i).Cells(10).Value = dt.Rows(j).Item(9)
                ' Val of the current text plus this row's amount, so amounts 1500 and 2500 leave
                ' txttotal at 4000.
                txttotal.Text = Val(txttotal.Text.Trim) + dgvH.Rows(i).Cells(10).Value
            Next
        Catch ex As System.Data.SqlClient.SqlException
            Throw
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills dgvD with every status-0 line of one amc_no.
    ''' </summary>
    Sub LoadDetails(ByVal AmcNo As String)
        Try
            Dim da As SqlClient.SqlDataAdapter
            Dim dt As New Data.DataTable
            Dim i, j As Integer
            dt.Rows.Clear()
            dgvD.Rows.Clear()

            da = New SqlClient.SqlDataAdapter("select amc_no, company,model,meslno from amc_details where status=0 and amc_no=@amc_no ", con.sqlcon)
            da.SelectCommand.Parameters.Add("@amc_no", SqlDbType.VarChar, 500).Value = AmcNo
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            da.Fill(dt)
            For j = 0 To dt.Rows.Count - 1
                i = dgvD.NewRowIndex
                dgvD.Rows.Add()
                ' dgvD was just cleared, so the serial numbers run 1, 2, 3 in row order.
                dgvD.Rows(i).Cells(0).Value = i + 1
                dgvD.Rows(i).Cells(1).Value = dt.Rows(j).Item(1)
                dgvD.Rows(i).Cells(2).Value = dt.Rows(j).Item(2)
                dgvD.Rows(i).Cells(3).Value = dt.Rows(j).Item(3)
                ' Each detail line gets the amount of the header row currently selected in dgvH,
                ' not a per-line amount.
                dgvD.Rows(i).Cells(4).Value = dgvH.CurrentRow.Cells("colamt").Value
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Try

            ' Runs the whole Load handler, which also puts focus back on dtpFrom before reloading.
            amcreport_Load(sender, e)
        Catch ex As System.Data.SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        Try

            LoadHeader()
        Catch ex As System.Data.SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        ' Enter moves from the From date to the To date, and Escape in dtpTo moves back.
        If e.KeyCode = Keys.Enter Then dtpTo.Focus()
    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyCode = Keys.Escape Then dtpFrom.Focus()
    End Sub

    Private Sub dgvH_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvH.CellContentClick

        ' The details are cleared on any content click, even when nothing new is loaded.
        dgvD.Rows.Clear()
        If e.ColumnIndex = 1 And dgvH.CurrentRow.Cells("colselect").Value = "Select" Then
            LoadDetails(dgvH.CurrentRow.Cells("colAMcNO").Value)
        End If
    End Sub

    ''' <summary>
    ''' Every printed row repeats the grand total and both picker dates, so the report can show them
    ''' from any row.
    ''' </summary>
    Private Sub Btnprnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprnt.Click
        If dgvH.Rows.Count > 0 Then
            ' Turning off the blank new row keeps Rows.Count to real rows, so no empty row is
            ' copied; it is turned back on after printing.
            Me.dgvH.AllowUserToAddRows = False
            Dim dt As New DataTable
            dt.Columns.Add("Customer")
            dt.Columns.Add("Place")
            dt.Columns.Add("Phone")
            dt.Columns.Add("WithSpare")
            dt.Columns.Add("AmcDate")
            dt.Columns.Add("Amt")
            dt.Columns.Add("Total")
            dt.Columns.Add("Date1")
            dt.Columns.Add("Date2")
            Dim i As Integer
            For i = 0 To dgvH.Rows.Count - 1
                dt.Rows.Add()
                dt.Rows(i).Item("Customer") = dgvH.Rows(i).Cells("colcustc").Value
                dt.Rows(i).Item("Place") = dgvH.Rows(i).Cells("colcname").Value
                dt.Rows(i).Item("Phone") = dgvH.Rows(i).Cells("colph").Value
                dt.Rows(i).Item("WithSpare") = dgvH.Rows(i).Cells("colwithspare").Value
                ' Convert.ToDateTime fails on an empty cell, so each copied row needs an AMC date.
                dt.Rows(i).Item("AmcDate") = Convert.ToDateTime(dgvH.Rows(i).Cells("colamcdate").Value).ToShortDateString
                dt.Rows(i).Item("Amt") = dgvH.Rows(i).Cells("colamt").Value
                dt.Rows(i).Item("Total") = txttotal.Text.ToUpper.Trim
                dt.Rows(i).Item("Date1") = dtpFrom.Text.ToUpper.Trim
                dt.Rows(i).Item("Date2") = dtpTo.Text.ToUpper.Trim
            Next

            puraccntprint.amccustomerprint(dt)
            puraccntprint.Show()
            Me.dgvH.AllowUserToAddRows = True
        End If
    End Sub
End Class
