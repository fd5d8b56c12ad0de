''' <summary>
''' Shows purchase records for a date range, either for every distributor or for the one picked in
''' the combo box, and the line items of whichever record the user selects. On load the distributor
''' list is filled and a search runs. Changing either date or the distributor re-runs the search
''' through btnSearch_Click, which calls searchdata; that routes to fetchbyall or
''' fetchbydistributer. Each of those fills dgv and keeps running totals in the four text boxes.
''' Clicking the select cell of a dgv row calls loaddetails, which fills dgv1. Database errors in
''' any of these paths close the form and show the login form.
''' </summary>
Public Class sparespurchasesearch
    Dim sp As New sparespurchasesearchclass
    Private Sub sparespurchasesearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            colUpdate.Visible = False
            ' The distributor list must be filled before the search, because searchdata reads the
            ' combo's text to choose between the two queries.
            loaddistributer()
            btnSearch_Click(sender, e)
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            ' A database error sends the user back to login, as the callers' handlers do; any
            ' other exception ends here with both grids empty.
            searchdata()
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        Catch ex As Exception
            dgv.Rows.Clear()
            dgv1.Rows.Clear()
        End Try
    End Sub
    Sub loaddistributer()
        Dim distributerList As New ArrayList
        distributerList = sp.loaddistributer()
        cboDistributer.Items.Clear()
        ' "All" is always item 0, and searchdata compares against this exact text. Setting
        ' SelectedIndex to 0 also raises SelectedIndexChanged, which runs a search.
        cboDistributer.Items.Add("All")
        For i As Integer = 0 To distributerList.Count - 1
            cboDistributer.Items.Add(distributerList(i))
        Next
        Try
            cboDistributer.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    Sub searchdata()
        dgv.Rows.Clear()
        dgv1.Rows.Clear()
        ' Any text other than "All" is treated as a distributor name.
        If cboDistributer.Text = "All" Then
            fetchbyall()
        Else
            fetchbydistributer()
        End If
    End Sub
    Sub fetchbyall()
        Dim i, j As Integer
        Dim dt As New DataTable
        dgv.Rows.Clear()
        ' The totals restart at zero on every search, so they only cover the rows now shown.
        txttaxamt.Text = 0
        txttotal.Text = 0
        txtpaid.Text = 0
        txtbalamt.Text = 0
        ' Both dates are passed as short date strings, not DateTime values.
        dt = sp.fetchbyall(dtpFrom.Value.ToShortDateString(), dtpTo.Value.ToShortDateString())
        For j = 0 To dt.Rows.Count - 1
            ' After the clear, the new-row index equals the number of rows added so far. So i runs
            ' 0, 1, 2 in step with j, and data row i matches the grid row just added.
            i = dgv.NewRowIndex
            dgv.Rows.Add()
            ' Data columns 0 to 15 map in order to grid cells 2 to 17. Cells 0 and 1 are left
            ' unfilled here.
            dgv.Rows(i).Cells(2).Value = dt.Rows(i)(0)
            dgv.Rows(i).Cells(3).Value = dt.Rows(i)(1)
            dgv.Rows(i).Cells(4).Value = dt.Rows(i)(2)
            dgv.Rows(i).Cells(5).Value = dt.Rows(i)(3)
            dgv.Rows(i).Cells(6).Value = dt.Rows(i)(4)
            dgv.Rows(i).Cells(7).Value = dt.Rows(i)(5)
            dgv.Rows(i).Cells(8).Value = dt.Rows(i)(6)
            dgv.Rows(i).Cells(9).Value = dt.Rows(i)(7)
            dgv.Rows(i).Cells(10).Value = dt.Rows(i)(8)
            dgv.Rows(i).Cells(11).Value = dt.Rows(i)(9)
            dgv.Rows(i).Cells(12).Value = dt.Rows(i)(10)
            dgv.Rows(i).Cells(13).Value = dt.Rows(i)(11)
            dgv.Rows(i).Cells(14).Value = dt.Rows(i)(12)
            dgv.Rows(i).Cells(15).Value = dt.Rows(i)(13)
            dgv.Rows(i).Cells(16).Value = dt.Rows(i)(14)
            ' When cell 9 holds "Cash", cell 11's value is overwritten with "Nill" for display.
            If dgv.Rows(i).Cells(9).Value = "Cash" Then
                dgv.Rows(i).Cells(11).Value = "Nill"
            End If
            dgv.Rows(i).Cells(17).Value = dt.Rows(i)(15)
            ' Each sum uses Val on the box's current text plus the cell value. For example, totals
            ' of 100 and 250 take txttotal from 0 to 100 to 350. Cell 13 feeds the tax total, cell
            ' 7 the grand total, cell 14 the paid amount and cell 15 the balance.
            txttaxamt.Text = Val(txttaxamt.Text) + dgv.Rows(i).Cells(13).Value
            txttotal.Text = Val(txttotal.Text) + dgv.Rows(i).Cells(7).Value
            txtpaid.Text = Val(txtpaid.Text) + dgv.Rows(i).Cells(14).Value
            txtbalamt.Text = Val(txtbalamt.Text) + dgv.Rows(i).Cells(15).Value
        Next
    End Sub
    Sub fetchbydistributer()
        Dim i, j As Integer
        Dim dt As New DataTable
        dgv.Rows.Clear()
        txttaxamt.Text = 0
        txttotal.Text = 0
        txtpaid.Text = 0
        txtbalamt.Text = 0
        ' The query and column layout match fetchbyall. The only difference is the trimmed
        ' distributor name passed as an extra filter.
        dt = sp.fetchbydistributer(dtpFrom.Value.ToShortDateString(), dtpTo.Value.ToShortDateString(), cboDistributer.Text.Trim())
        For j = 0 To dt.Rows.Count - 1
            i = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(i).Cells(2).Value = dt.Rows(i)(0)
            dgv.Rows(i).Cells(3).Value = dt.Rows(i)(1)
            dgv.Rows(i).Cells(4).Value = dt.Rows(i)(2)
            dgv.Rows(i).Cells(5).Value = dt.Rows(i)(3)
            dgv.Rows(i).Cells(6).Value = dt.Rows(i)(4)
            dgv.Rows(i).Cells(7).Value = dt.Rows(i)(5)
            dgv.Rows(i).Cells(8).Value = dt.Rows(i)(6)
            dgv.Rows(i).Cells(9).Value = dt.Rows(i)(7)
            dgv.Rows(i).Cells(10).Value = dt.Rows(i)(8)
            dgv.Rows(i).Cells(11).Value = dt.Rows(i)(9)
            dgv.Rows(i).Cells(12).Value = dt.Rows(i)(10)
            dgv.Rows(i).Cells(13).Value = dt.Rows(i)(11)
            dgv.Rows(i).Cells(14).Value = dt.Rows(i)(12)
            dgv.Rows(i).Cells(15).Value = dt.Rows(i)(13)
            dgv.Rows(i).Cells(16).Value = dt.Rows(i)(14)
            dgv.Rows(i).Cells(17).Value = dt.Rows(i)(15)
            If dgv.Rows(i).Cells(9).Value = "Cash" Then
                dgv.Rows(i).Cells(11).Value = "Nill"
            End If
            txttaxamt.Text = Val(txttaxamt.Text) + dgv.Rows(i).Cells(13).Value
            txttotal.Text = Val(txttotal.Text) + dgv.Rows(i).Cells(7).Value
            txtpaid.Text = Val(txtpaid.Text) + dgv.Rows(i).Cells(14).Value
            txtbalamt.Text = Val(txtbalamt.Text) + dgv.Rows(i).Cells(15).Value
        Next
    End Sub
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        If (dgv.Columns(e.ColumnIndex).Name = "colSelect") Then
            ' A select cell with an empty value loads nothing and leaves dgv1 as it was.
            If dgv.CurrentRow.Cells("colSelect").Value = "" Then
                Exit Sub
            Else
                Try
                    loaddetails()
                Catch ex As SqlClient.SqlException
                    Me.Close()
                    login.Show()
                End Try
            End If
        End If
    End Sub
    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Try
            btnSearch_Click(sender, e)
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        Try
            btnSearch_Click(sender, e)
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub
    Sub loaddetails()
        Dim i, j As Integer
        Dim dt As New DataTable
        dgv1.Rows.Clear()
        ' The record key is cell 2 of the current row, which holds the first column of the search
        ' result.
        dt = sp.fetchdetails(dgv.CurrentRow.Cells(2).Value)
        ' When no table comes back, dgv1 stays empty because it was cleared just above.
        If dt Is Nothing Then
            Exit Sub
        End If
        For j = 0 To dt.Rows.Count - 1
            i = dgv1.NewRowIndex
            dgv1.Rows.Add()
            ' Cell 0 is a 1-based serial number. Data columns 4 and 5 go to cells 1 and 2, and
            ' columns 0 to 3 go to cells 3 to 6.
            dgv1.Rows(i).Cells(0).Value = i + 1
            dgv1.Rows(i).Cells(1).Value = dt.Rows(i)(4)
            dgv1.Rows(i).Cells(2).Value = dt.Rows(i)(5)
            dgv1.Rows(i).Cells(3).Value = dt.Rows(i)(0)
            dgv1.Rows(i).Cells(4).Value = dt.Rows(i)(1)
            dgv1.Rows(i).Cells(5).Value = dt.Rows(i)(2)
            dgv1.Rows(i).Cells(6).Value = dt.Rows(i)(3)
        Next
    End Sub

    Private Sub cboDistributer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDistributer.SelectedIndexChanged
        Try
            ' The search runs even when the change comes from loaddistributer setting the first
            ' item.
            btnSearch_Click(sender, e)
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub
End Class
