''' <summary>
''' A Windows form that lists service work records for a date range in a grid, either for every
''' engineer or for one engineer, and adds up several columns into total boxes. On load the engineer
''' combo is filled with "ALL" at index 0 and a search is run. Changing either date or the engineer
''' reruns the same search handler, which picks the all-records or by-name query based on whether
''' index 0 is selected. The print button passes the current filter to a preview form.
''' </summary>
Public Class serviceworkreportOld

    ''' <summary>
    ''' Single data object behind the engineer list and both report queries, so every search goes
    ''' through this instance.
    ''' </summary>
    Dim wk As New serviceworkreportclass

    Private Sub workreport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Failures during load are shown in a message box and leave the form open, unlike the
        ' change handlers below, which close it.
        Try
            loadengineer()

            dtpFromdate.Focus()

            bntSearch_Click_1(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub dtpTodate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTodate.ValueChanged
        ' Any exception that escapes the search handler (anything other than a SqlException)
        ' closes this form and shows the login form.
        Try
            bntSearch_Click_1(sender, e)
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Puts "ALL" at index 0 because the search handler treats index 0 as "no engineer filter";
    ''' engineer names follow in the order the data object returns them.
    ''' </summary>
    Public Sub loadengineer()
        Try
            Dim xx As New ArrayList
            cboengineer.Items.Clear()
            cboengineer.Items.Add("ALL")
            xx = wk.loadengineer
            For i As Integer = 0 To xx.Count - 1
                cboengineer.Items.Add(xx.Item(i))
            Next
            ' Setting SelectedIndex raises SelectedIndexChanged, so a search already runs here
            ' before Load calls the search handler itself.
            cboengineer.SelectedIndex = 0
        Catch ex As Exception
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Fetches all records between the two dates, passed as short date strings in the current
    ''' culture format. It then copies fifteen fields per row: the first twelve by cell position and
    ''' the last three by column name.
    ''' </summary>
    Public Function GetCompleteReport()
        Try
            Dim dt As New DataTable
            ' Errors in the loop below are passed on to the caller, so the grid can be left empty
            ' or partly filled.
            dgviewdetails.Rows.Clear()

            dt = wk.loadreportbyall(dtpFromdate.Value.ToShortDateString, dtpTodate.Value.ToShortDateString)

            For I As Integer = 0 To dt.Rows.Count - 1
                ' With the grid's new-row placeholder present, NewRowIndex is where Rows.Add
                ' inserts, so n points to the added row; for an empty grid n is 0 and the
                ' placeholder moves to index 1.
                Dim n As Integer = dgviewdetails.NewRowIndex
                dgviewdetails.Rows.Add()
                dgviewdetails.Rows(n).Cells(0).Value = dt.Rows(I)(0)
                dgviewdetails.Rows(n).Cells(1).Value = dt.Rows(I)(1)
                dgviewdetails.Rows(n).Cells(2).Value = dt.Rows(I)(2)
                dgviewdetails.Rows(n).Cells(3).Value = dt.Rows(I)(3)
                dgviewdetails.Rows(n).Cells(4).Value = dt.Rows(I)(4)
                dgviewdetails.Rows(n).Cells(5).Value = dt.Rows(I)(5)
                dgviewdetails.Rows(n).Cells(6).Value = dt.Rows(I)(6)
                dgviewdetails.Rows(n).Cells(7).Value = dt.Rows(I)(7)
                dgviewdetails.Rows(n).Cells(8).Value = dt.Rows(I)(8)
                dgviewdetails.Rows(n).Cells(9).Value = dt.Rows(I)(9)
                dgviewdetails.Rows(n).Cells(10).Value = dt.Rows(I)(10)
                dgviewdetails.Rows(n).Cells(11).Value = dt.Rows(I)(11)
                dgviewdetails.Rows(n).Cells("colVerificationFee").Value = dt.Rows(I)(12)
                dgviewdetails.Rows(n).Cells("colReceiptno").Value = dt.Rows(I)(13)
                dgviewdetails.Rows(n).Cells("colIncentive").Value = dt.Rows(I)(14)

            Next
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Same copy as GetCompleteReport, but the query is limited to the engineer in the combo.
    ''' </summary>
    Public Function GetCompleteReportbyname()
        Try
            Dim dt As New DataTable
            dgviewdetails.Rows.Clear()

            ' The engineer name is trimmed and upper-cased before it is passed to the query.
            dt = wk.loadreportbyname(dtpFromdate.Value.ToShortDateString, dtpTodate.Value.ToShortDateString, cboengineer.Text.Trim.ToUpper)

            For I As Integer = 0 To dt.Rows.Count - 1
                Dim n As Integer = dgviewdetails.NewRowIndex
                dgviewdetails.Rows.Add()
                dgviewdetails.Rows(n).Cells(0).Value = dt.Rows(I)(0)
                dgviewdetails.Rows(n).Cells(1).Value = dt.Rows(I)(1)
                dgviewdetails.Rows(n).Cells(2).Value = dt.Rows(I)(2)
                dgviewdetails.Rows(n).Cells(3).Value = dt.Rows(I)(3)
                dgviewdetails.Rows(n).Cells(4).Value = dt.Rows(I)(4)
                dgviewdetails.Rows(n).Cells(5).Value = dt.Rows(I)(5)
                dgviewdetails.Rows(n).Cells(6).Value = dt.Rows(I)(6)
                dgviewdetails.Rows(n).Cells(7).Value = dt.Rows(I)(7)
                dgviewdetails.Rows(n).Cells(8).Value = dt.Rows(I)(8)
                dgviewdetails.Rows(n).Cells(9).Value = dt.Rows(I)(9)
                dgviewdetails.Rows(n).Cells(10).Value = dt.Rows(I)(10)
                dgviewdetails.Rows(n).Cells(11).Value = dt.Rows(I)(11)
                dgviewdetails.Rows(n).Cells("colVerificationFee").Value = dt.Rows(I)(12)
                dgviewdetails.Rows(n).Cells("colReceiptno").Value = dt.Rows(I)(13)
                dgviewdetails.Rows(n).Cells("colIncentive").Value = dt.Rows(I)(14)
            Next
        Catch ex As Exception
            Throw
        End Try
    End Function
    Private Sub bntSearch_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntSearch.Click
        Try

            ' Index 0 is the "ALL" entry added by loadengineer.
            If cboengineer.SelectedIndex = 0 Then
                GetCompleteReport()
            Else
                GetCompleteReportbyname()
            End If
            ' find   total amount
            txtServiceCharge.Text = 0
            txtSparecost.Text = 0
            txtVerificationFee.Text = 0
            txtTotalcost.Text = 0
            txtINc.Text = 0
            For I As Integer = 0 To dgviewdetails.Rows.Count - 2
                ' Val turns the running text back into a number before the next cell value is
                ' added to it.
                txtServiceCharge.Text = Val(txtServiceCharge.Text) + (dgviewdetails.Rows(I).Cells("colsparecpst").Value)
                txtSparecost.Text = Val(txtSparecost.Text) + (dgviewdetails.Rows(I).Cells("colcot").Value)
                txtVerificationFee.Text = Val(txtVerificationFee.Text) + (dgviewdetails.Rows(I).Cells("colVerificationFee").Value)
                txtTotalcost.Text = Val(txtTotalcost.Text) + (dgviewdetails.Rows(I).Cells("coltot").Value)
                txtINc.Text = Val(txtINc.Text) + (dgviewdetails.Rows(I).Cells("colIncentive").Value)
            Next
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Same recovery as the to-date handler: an uncaught search failure closes the form and returns
    ''' to login.
    ''' </summary>
    Private Sub dtpFromdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFromdate.ValueChanged
        Try
            bntSearch_Click_1(sender, e)
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dgviewdetails_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgviewdetails.CellContentClick

    End Sub

    ''' <summary>
    ''' Also fires when loadengineer sets the index, so a failure during that first search also
    ''' closes the form.
    ''' </summary>
    Private Sub cboengineer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboengineer.SelectedIndexChanged
        Try
            bntSearch_Click_1(sender, e)
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves focus forward from the from-date to the to-date and then to the engineer combo,
    ''' and Escape moves it back one step.
    ''' </summary>
    Private Sub dtpFromdate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFromdate.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtpTodate.Focus()
        End If
    End Sub

    Private Sub dtpTodate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTodate.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboengineer.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            dtpFromdate.Focus()
        End If
    End Sub
    Private Sub cboengineer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboengineer.KeyDown
        If e.KeyCode = Keys.Escape Then
            dtpTodate.Focus()
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' A count of 1 means only the placeholder row remains, so there are no data rows to print.
        If dgviewdetails.Rows.Count = 1 Then
            MsgBox("No Records to Print", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' When no single engineer is chosen, the name passed is "ALL", taken from the combo's
        ' first entry.
        PrintPriview.ExecName = cboengineer.Text.Trim
        PrintPriview.FromDate = dtpFromdate.Value.ToShortDateString
        PrintPriview.ToDate = dtpTodate.Value.ToShortDateString
        PrintPriview.TrnType = "ServiceReport"
        PrintPriview.Show()
    End Sub

End Class
