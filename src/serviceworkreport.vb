' Lists completed service jobs within a date range, optionally for one engineer, totals their
' charges, shows machine details for a clicked job and passes the filters to a print preview. Load
' fills the engineer list with "ALL" first and then runs the search handler. Any change to either
' date picker or to the engineer list reruns that same handler. The handler picks one of two
' queries by list index, refills the main grid, rebuilds the totals from the grid cells and clears
' the detail grid. All queries share the connection held in con, opening it only when it is
' closed.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports evleto.connectionclass
Imports System.String
Imports System.Drawing.Printing
Public Class serviceworkreport
    ''' <summary>
    ''' Used here only to fetch the engineer names for the list.
    ''' </summary>
    Dim wk As New serviceworkreportclass
    ''' <summary>
    ''' One connection shared by every query on the form; each query opens it only if its State is
    ''' Closed.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Engineers must be loaded first so the list already holds "ALL" at index 0 when the search
    ''' reads SelectedIndex. Setting SelectedIndex inside loadengineer raises SelectedIndexChanged,
    ''' which also runs a search before this explicit call.
    ''' </summary>
    Private Sub workreport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call loadengineer()
            dtpFromdate.Focus()
            Call bntSearch_Click_1(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Exceptions that reach this handler close the form and show the login form.
    ''' </summary>
    Private Sub dtpTodate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTodate.ValueChanged
        Try
            Call bntSearch_Click_1(sender, e)
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Errors are passed on to the Load handler, which shows them and runs no search.
    ''' </summary>
    Sub loadengineer()
        Dim ar As ArrayList
        Try
            ar = New ArrayList
            cboengineer.Items.Clear()
            ' "ALL" sits at index 0, which the search handler treats as "no engineer filter";
            ' engineers follow in the order wk.loadengineer returns them.
            cboengineer.Items.Add("ALL")
            ar = wk.loadengineer()
            Dim i As Integer = 0
            For i = 0 To ar.Count - 1 Step +1
                cboengineer.Items.Add(ar.Item(i))
            Next
            ' Changing the index from -1 to 0 raises SelectedIndexChanged.
            cboengineer.SelectedIndex = 0
        Catch ex As Exception
            Throw
        End Try
    End Sub
    'get the work report for the slected update.................................
    Function GetCompleteReport()
        Try
            dgviewdetails.Rows.Clear()
            Dim dt As New DataTable
            ' Joins complaint_records to service_details on cno and servicemaster on receiptno. It
            ' keeps rows marked completed "yes" with status 0 on both records and a service date
            ' in the range. GROUP BY folds duplicate join rows. Machine, model and meslno come
            ' back as empty strings; the cell-click handler fetches them. receiptno is selected
            ' twice, so result columns 0 and 13 both hold it.
            Dim sa As New SqlDataAdapter("SELECt s.receiptno, c.custname,c.custaddress,c.custphone,'' as machine,'' as model,'' as meslno,s.sparesreplaced,s.servicetype,s.sparecost,s.servicecharge,s.verificationfee,s.totamt,s.receiptno,sm.incentive from complaint_records c,service_details s inner join servicemaster sm on sm.receiptno=s.receiptno  where c.cno=s.cno and s.completed=@com and (s.servicedate between @fromdate and @todate) and s.status=0 and c.status=0 group by s.receiptno, c.custname,c.custaddress,c.custphone,s.sparesreplaced,s.sparecost,s.servicecharge,s.totamt,s.servicetype,s.verificationfee,s.receiptno,sm.incentive", con.sqlcon)
            sa.SelectCommand.Parameters.Add("@com", SqlDbType.VarChar, 500).Value = "yes"
            ' ToShortDateString drops the time, so each date becomes midnight. BETWEEN is
            ' inclusive, so a service dated 10:00 on the to-date falls outside the range.
            sa.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = dtpFromdate.Value.ToShortDateString
            sa.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = dtpTodate.Value.ToShortDateString
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            sa.Fill(dt)
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then
            End If
            con.sqlcon.Close()
            ' Cell 0 always gets the text "Select", which the cell-click handler tests. Cells 1 to
            ' 15 take result columns 0 to 14 in order, and only the spares-replaced text is
            ' trimmed.
            For i As Integer = 0 To dt.Rows.Count - 1 Step +1
                dgviewdetails.Rows.Add()
                Dim k As Integer = dgviewdetails.Rows.Count - 1
                dgviewdetails.Rows(k).Cells(0).Value = "Select"
                dgviewdetails.Rows(k).Cells(1).Value = dt.Rows(i)(0)
                dgviewdetails.Rows(k).Cells(2).Value = dt.Rows(i)(1)
                dgviewdetails.Rows(k).Cells(3).Value = dt.Rows(i)(2)
                dgviewdetails.Rows(k).Cells(4).Value = dt.Rows(i)(3)
                dgviewdetails.Rows(k).Cells(5).Value = dt.Rows(i)(4)
                dgviewdetails.Rows(k).Cells(6).Value = dt.Rows(i)(5)
                dgviewdetails.Rows(k).Cells(7).Value = dt.Rows(i)(6)
                dgviewdetails.Rows(k).Cells(8).Value = Microsoft.VisualBasic.Strings.Trim(dt.Rows(i)(7))
                dgviewdetails.Rows(k).Cells(9).Value = dt.Rows(i)(8)
                dgviewdetails.Rows(k).Cells(10).Value = dt.Rows(i)(9)
                dgviewdetails.Rows(k).Cells(11).Value = dt.Rows(i)(10)
                dgviewdetails.Rows(k).Cells(12).Value = dt.Rows(i)(11)
                dgviewdetails.Rows(k).Cells(13).Value = dt.Rows(i)(12)
                dgviewdetails.Rows(k).Cells(14).Value = dt.Rows(i)(13)
                dgviewdetails.Rows(k).Cells(15).Value = dt.Rows(i)(14)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    'get the work report for the slected update..............
    Function GetCompleteReportbyname()
        Try
            dgviewdetails.Rows.Clear()
            Dim dt As New DataTable
            ' Same query as GetCompleteReport, with an added match on engname; the grouping by
            ' sm.receiptno is equal to s.receiptno through the join.
            Dim sa As New SqlDataAdapter("SELECt s.receiptno, c.custname,c.custaddress,c.custphone,'' as machine,'' as model,'' as meslno,s.sparesreplaced,s.servicetype,s.sparecost,s.servicecharge,s.verificationfee,s.totamt,s.receiptno,sm.incentive from complaint_records c,service_details s inner join servicemaster sm on sm.receiptno=s.receiptno where c.cno=s.cno and s.engname=@engname and s.completed=@com and (s.servicedate between @fromdate and @todate) and s.status=0 and c.status=0 group by sm.receiptno, c.custname,c.custaddress,c.custphone,s.sparesreplaced,s.sparecost,s.servicecharge,s.totamt,s.servicetype,s.verificationfee,s.receiptno,sm.incentive", con.sqlcon)
            ' Uses the list's text rather than its index, so the engineer name must match engname
            ' exactly apart from the trimmed outer spaces.
            sa.SelectCommand.Parameters.Add("@engname", SqlDbType.VarChar, 500).Value = cboengineer.Text.Trim
            sa.SelectCommand.Parameters.Add("@com", SqlDbType.VarChar, 500).Value = "yes"
            sa.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = dtpFromdate.Value.ToShortDateString
            sa.SelectCommand.Parameters.Add("@todate", SqlDbType.DateTime, 100).Value = dtpTodate.Value.ToShortDateString
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            sa.Fill(dt)
            con.sqlcon.Close()
            ' Fills the grid in the same column layout as GetCompleteReport, so the totals and
            ' click handlers work for either query.
            For i As Integer = 0 To dt.Rows.Count - 1 Step +1
                dgviewdetails.Rows.Add()
                Dim k As Integer = dgviewdetails.Rows.Count - 1
                dgviewdetails.Rows(k).Cells(0).Value = "Select"
                dgviewdetails.Rows(k).Cells(1).Value = dt.Rows(i)(0)
                dgviewdetails.Rows(k).Cells(2).Value = dt.Rows(i)(1)
                dgviewdetails.Rows(k).Cells(3).Value = dt.Rows(i)(2)
                dgviewdetails.Rows(k).Cells(4).Value = dt.Rows(i)(3)
                dgviewdetails.Rows(k).Cells(5).Value = dt.Rows(i)(4)
                dgviewdetails.Rows(k).Cells(6).Value = dt.Rows(i)(5)
                dgviewdetails.Rows(k).Cells(7).Value = dt.Rows(i)(6)
                dgviewdetails.Rows(k).Cells(8).Value = Microsoft.VisualBasic.Strings.Trim(dt.Rows(i)(7))
                dgviewdetails.Rows(k).Cells(9).Value = dt.Rows(i)(8)
                dgviewdetails.Rows(k).Cells(10).Value = dt.Rows(i)(9)
                dgviewdetails.Rows(k).Cells(11).Value = dt.Rows(i)(10)
                dgviewdetails.Rows(k).Cells(12).Value = dt.Rows(i)(11)
                dgviewdetails.Rows(k).Cells(13).Value = dt.Rows(i)(12)
                dgviewdetails.Rows(k).Cells(14).Value = dt.Rows(i)(13)
                dgviewdetails.Rows(k).Cells(15).Value = dt.Rows(i)(14)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Private Sub bntSearch_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntSearch.Click
        Try
            ' Index 0 is "ALL"; any other index filters by the selected engineer name.
            If cboengineer.SelectedIndex = 0 Then
                Call GetCompleteReport()
            Else
                Call GetCompleteReportbyname()
            End If
            ' Totals restart at zero on every search, so they reflect only the rows now in the
            ' grid.
            Me.txtServiceCharge.Text = 0
            Me.txtSparecost.Text = 0
            Me.txtVerificationFee.Text = 0
            Me.txtTotalcost.Text = 0
            Me.txtINc.Text = 0
            ' Each total box sums one named grid column. Val reads the number from the box's
            ' current text, and the cell value is added to it. For example, incentives of 50 and
            ' 75 take txtINc from "0" to "50" to "125".
            For i As Integer = 0 To dgviewdetails.Rows.Count - 1 Step +1
                Me.txtServiceCharge.Text = Val(Me.txtServiceCharge.Text) + dgviewdetails.Rows(i).Cells("colsparecpst").Value
                Me.txtSparecost.Text = Val(Me.txtSparecost.Text) + dgviewdetails.Rows(i).Cells("colcot").Value
                Me.txtVerificationFee.Text = Val(Me.txtVerificationFee.Text) + dgviewdetails.Rows(i).Cells("colVerificationFee").Value
                Me.txtTotalcost.Text = Val(Me.txtTotalcost.Text) + dgviewdetails.Rows(i).Cells("coltot").Value
                Me.txtINc.Text = Val(Me.txtINc.Text) + dgviewdetails.Rows(i).Cells("colIncentive").Value
            Next
            ' The detail grid belonged to a row of the previous result, so it is emptied.
            dgvD.Rows.Clear()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dtpFromdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFromdate.ValueChanged
        Try
            Call bntSearch_Click_1(sender, e)
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the machine rows for the current row's receipt in the lower grid, clearing it first so
    ''' details never mix between receipts.
    ''' </summary>
    Private Sub dgviewdetails_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgviewdetails.CellContentClick
        dgvD.Rows.Clear()
        ' The test reads the current row's colSelect rather than the clicked column, and every
        ' grid row holds "Select". As a result, a content click in any column loads details.
        If dgviewdetails.CurrentRow.Cells("colSelect").Value = "Select" Then
            Try
                Dim dt As New DataTable
                dt.Rows.Clear()
                dgvD.Rows.Clear()
                ' Adds sm.status=0, so only active machine records for the receipt in cell 1 are
                ' listed; one receipt may give several rows.
                Dim sa As New SqlDataAdapter("SELECt sm.machine,sm.model,sm.meslno from complaint_records c,service_details s inner join servicemaster sm on sm.receiptno=s.receiptno  where c.cno=s.cno and s.status=0 and c.status=0 and sm.status=0 and s.receiptno=@amc_no ", con.sqlcon)
                sa.SelectCommand.Parameters.Add("@amc_no", SqlDbType.VarChar, 500).Value = dgviewdetails.CurrentRow.Cells(1).Value
                ' The connection is left open after this fill, and the open-if-closed checks
                ' elsewhere accept either state.
                If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
                sa.Fill(dt)
                For i As Integer = 0 To dt.Rows.Count - 1 Step +1
                    dgvD.Rows.Add()
                    Dim k As Integer = dgvD.Rows.Count - 1
                    ' Rows are numbered from 1, so the first machine shows 1.
                    dgvD.Rows(k).Cells(0).Value = k + 1
                    dgvD.Rows(k).Cells(1).Value = dt.Rows(i)(0)
                    dgvD.Rows(k).Cells(2).Value = dt.Rows(i)(1)
                    dgvD.Rows(k).Cells(3).Value = dt.Rows(i)(2)
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Choosing an engineer, including "ALL", reruns the search, and the totals follow.
    ''' </summary>
    Private Sub cboengineer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboengineer.SelectedIndexChanged
        Try
            Call bntSearch_Click_1(sender, e)
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves forward through from-date, to-date and engineer; Escape on the later fields
    ''' moves back one step.
    ''' </summary>
    Private Sub dtpFromdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFromdate.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtpTodate.Focus()
        End If
    End Sub

    Private Sub dtpTodate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTodate.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboengineer.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            dtpFromdate.Focus()
        End If
    End Sub

    Private Sub cboengineer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboengineer.KeyDown
        If e.KeyCode = Keys.Escape Then
            dtpTodate.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Passes the current filters to the preview form as text: the engineer text (possibly "ALL"),
    ''' both dates as short date strings, and the report kind "ServiceReportNew". It then shows the
    ''' form without waiting for it to close.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If dgviewdetails.Rows.Count = 0 Then
            MsgBox("No Records to Print", MsgBoxStyle.Critical)
        Else
            PrintPriview.ExecName = cboengineer.Text.Trim
            PrintPriview.FromDate = dtpFromdate.Value.ToShortDateString
            PrintPriview.ToDate = dtpTodate.Value.ToShortDateString
            PrintPriview.TrnType = "ServiceReportNew"
            PrintPriview.Show()
        End If
    End Sub
End Class
