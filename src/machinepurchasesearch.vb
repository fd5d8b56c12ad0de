Imports System.Data.SqlClient
''' <summary>
''' Purchase search screen: lists purchases between two dates, for all distributors or one, in dgv,
''' shows the item lines of a clicked purchase in dgv1, keeps four running totals in text boxes and
''' hands the listed rows to a report.
''' </summary>
Public Class machinepurchasesearch
    ''' <summary>
    ''' All data access goes through this one instance: the distributor list, both purchase searches
    ''' and the item details.
    ''' </summary>
    Dim mac As New machinepurchasesearchclass
    ''' <summary>
    ''' Any failure during a search leaves both grids empty. The totals boxes are reset to zero and
    ''' the error is shown to the user.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' searchdata also runs from the date pickers, the distributor combo and form load, because
        ' each of them calls this handler, so this catch covers those paths too.
        Try
            searchdata()
        Catch ex As Exception
            dgv.Rows.Clear()
            dgv1.Rows.Clear()
            txttaxamt.Text = 0
            txttotal.Text = 0
            txtpaid.Text = 0
            txtbalamt.Text = 0
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' "All" goes in first as a marker that searchdata checks by text, so a distributor actually
    ''' named All would be searched as every distributor.
    ''' </summary>
    Sub loaddistributer()
        Dim dia As New ArrayList
        dia = mac.loaddistributer
        cboDistributer.Items.Clear()
        cboDistributer.Items.Add("All")
        For i As Integer = 0 To dia.Count - 1
            cboDistributer.Items.Add(dia(i))
        Next
        Try
            ' Setting the index raises SelectedIndexChanged, which runs a search straight away; a
            ' failure to set the index is ignored.
            cboDistributer.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Both grids are cleared first: the fetch methods read source rows by dgv.NewRowIndex, which
    ''' only matches the loop index when dgv starts empty.
    ''' </summary>
    Sub searchdata()
        dgv.Rows.Clear()
        dgv1.Rows.Clear()
        If cboDistributer.Text = "All" Then
            fetchbyall()
        Else
            fetchbydistributer()
        End If
    End Sub
    Sub fetchbyall()
        Dim dt As New DataTable
        txttaxamt.Text = 0
        txttotal.Text = 0
        txtpaid.Text = 0
        txtbalamt.Text = 0
        ' The dates go to the query as short date strings in the current culture.
        dt = mac.fetchbyall(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
        For i As Integer = 0 To dt.Rows.Count - 1
            ' num is read before Add, so on an emptied grid it runs 0, 1, 2… and always equals i;
            ' dt.Rows(num) is therefore row i.
            Dim num As Integer = dgv.NewRowIndex
            dgv.Rows.Add()
            ' Source columns 0 to 15 land in grid columns 2 to 17, and source column 16 goes to
            ' colFright; grid columns 0 and 1 are not filled here.
            dgv.Rows(num).Cells(2).Value = dt.Rows(num).Item(0)
            dgv.Rows(num).Cells(3).Value = dt.Rows(num).Item(1)
            dgv.Rows(num).Cells(4).Value = dt.Rows(num).Item(2)
            dgv.Rows(num).Cells(5).Value = dt.Rows(num).Item(3)
            dgv.Rows(num).Cells(6).Value = dt.Rows(num).Item(4)
            dgv.Rows(num).Cells(7).Value = dt.Rows(num).Item(5)
            dgv.Rows(num).Cells(8).Value = dt.Rows(num).Item(6)
            dgv.Rows(num).Cells(9).Value = dt.Rows(num).Item(7)
            dgv.Rows(num).Cells(10).Value = dt.Rows(num).Item(8)
            dgv.Rows(num).Cells(11).Value = dt.Rows(num).Item(9)
            dgv.Rows(num).Cells(12).Value = dt.Rows(num).Item(10)
            dgv.Rows(num).Cells(13).Value = dt.Rows(num).Item(11)
            dgv.Rows(num).Cells(14).Value = dt.Rows(num).Item(12)
            dgv.Rows(num).Cells(15).Value = dt.Rows(num).Item(13)
            dgv.Rows(num).Cells(16).Value = dt.Rows(num).Item(14)
            dgv.Rows(num).Cells(17).Value = dt.Rows(num).Item(15)
            dgv.Rows(num).Cells("colFright").Value = dt.Rows(num).Item(16)
            ' For cash purchases the fetched value in column 11 is replaced by "Nill" for display;
            ' none of the totals read column 11.
            If dgv.Rows(num).Cells(9).Value = "Cash" Then
                dgv.Rows(num).Cells(11).Value = "Nill"
            End If
            ' Each total is rebuilt by parsing its own text with Val and adding this row, so after
            ' the loop each box holds the sum over all rows.
            txttaxamt.Text = Val(txttaxamt.Text) + dgv.Rows(num).Cells(13).Value 'taxestotal
            ' Val turns a blank cell into 0. Example: a row with 1000 in column 7 and 50 freight
            ' adds 1050 to the total.
            txttotal.Text = Val(txttotal.Text) + Val(dgv.Rows(num).Cells(7).Value) + Val(dgv.Rows(num).Cells("colFright").Value) 'total
            ' Paid adds column 14 and colcamt without Val, so both cells must hold values that
            ' convert to numbers.
            txtpaid.Text = Val(txtpaid.Text) + dgv.Rows(num).Cells(14).Value + dgv.Rows(num).Cells("colcamt").Value 'total Paid
            txtbalamt.Text = Val(txtbalamt.Text) + dgv.Rows(num).Cells(15).Value 'total Bal
        Next
    End Sub
    ''' <summary>
    ''' Same as fetchbyall, except that results are filtered on the trimmed combo text. The column
    ''' mapping and totals are duplicated, so any column change must be made in both.
    ''' </summary>
    Sub fetchbydistributer()
        Dim dt As New DataTable
        txttaxamt.Text = 0
        txttotal.Text = 0
        txtpaid.Text = 0
        txtbalamt.Text = 0
        dt = mac.fetchbydistributer(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, cboDistributer.Text.Trim)
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim num As Integer = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(num).Cells(2).Value = dt.Rows(num).Item(0)
            dgv.Rows(num).Cells(3).Value = dt.Rows(num).Item(1)
            dgv.Rows(num).Cells(4).Value = dt.Rows(num).Item(2)
            dgv.Rows(num).Cells(5).Value = dt.Rows(num).Item(3)
            dgv.Rows(num).Cells(6).Value = dt.Rows(num).Item(4)
            dgv.Rows(num).Cells(7).Value = dt.Rows(num).Item(5)
            dgv.Rows(num).Cells(8).Value = dt.Rows(num).Item(6)
            dgv.Rows(num).Cells(9).Value = dt.Rows(num).Item(7)
            dgv.Rows(num).Cells(10).Value = dt.Rows(num).Item(8)
            dgv.Rows(num).Cells(11).Value = dt.Rows(num).Item(9)
            dgv.Rows(num).Cells(12).Value = dt.Rows(num).Item(10)
            dgv.Rows(num).Cells(13).Value = dt.Rows(num).Item(11)
            dgv.Rows(num).Cells(14).Value = dt.Rows(num).Item(12)
            dgv.Rows(num).Cells(15).Value = dt.Rows(num).Item(13)
            dgv.Rows(num).Cells(16).Value = dt.Rows(num).Item(14)
            dgv.Rows(num).Cells(17).Value = dt.Rows(num).Item(15)
            dgv.Rows(num).Cells("colFright").Value = dt.Rows(num).Item(16)
            If dgv.Rows(num).Cells(9).Value = "Cash" Then
                dgv.Rows(num).Cells(11).Value = "Nill"
            End If
            txttaxamt.Text = Val(txttaxamt.Text) + dgv.Rows(num).Cells(13).Value 'taxestotal
            txttotal.Text = Val(txttotal.Text) + Val(dgv.Rows(num).Cells(7).Value) + Val(dgv.Rows(num).Cells("colFright").Value) 'total
            txtpaid.Text = Val(txtpaid.Text) + dgv.Rows(num).Cells(14).Value + dgv.Rows(num).Cells("colcamt").Value 'total Paid
            txtbalamt.Text = Val(txtbalamt.Text) + dgv.Rows(num).Cells(15).Value 'total Bal
        Next
    End Sub

    ''' <summary>
    ''' Any date or distributor change reruns the full search and resets the totals.
    ''' </summary>
    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        btnSearch_Click(sender, e)
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        btnSearch_Click(sender, e)
    End Sub

    Private Sub cboDistributer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDistributer.SelectedIndexChanged
        btnSearch_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Order matters: loaddistributer's SelectedIndex = 0 already triggers one search, and the
    ''' explicit call below runs another once the controls are set.
    ''' </summary>
    Private Sub machinepurchasesearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        colUpdate.Visible = False
        loaddistributer()
        dtpFrom.Focus()
        Label4.Visible = False
        lblremove.Visible = False
        btnSearch_Click(sender, e)
    End Sub
    Private Sub dgv_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            ' A click on colSelect with an empty cell does nothing; otherwise the clicked
            ' purchase's items load into dgv1.
            If dgv.Columns(e.ColumnIndex).Name = "colSelect" Then
                If dgv.CurrentRow.Cells("colSelect").Value = "" Then
                    Exit Sub
                End If
                loaddetails()
            End If
            ' The colbtnTrans branch only checks for an empty cell and takes no further action.
            If dgv.Columns(e.ColumnIndex).Name = "colbtnTrans" Then
                If dgv.CurrentRow.Cells("colbtnTrans").Value = "" Then
                    Exit Sub
                End If
            End If
        Catch ex As SqlException
            ' A database error while loading details closes this form and opens the login form;
            ' other exception types are not caught here.
            Me.Close()
            login.Show()
        End Try

    End Sub
    Sub loaddetails()
        Dim dt As New DataTable
        dgv1.Rows.Clear()
        ' The current row's column 2, which is the first source column in the search mapping, is
        ' the key for the detail query.
        dt = mac.fetchdetails(dgv.CurrentRow.Cells(2).Value)
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim j As Integer = dgv1.NewRowIndex
            dgv1.Rows.Add()
            ' j is read before Add on a freshly cleared grid, so it equals i and the serial number
            ' runs 1, 2, 3…
            dgv1.Rows(j).Cells(0).Value = j + 1
            dgv1.Rows(j).Cells(1).Value = dt.Rows(j).Item(0)
            dgv1.Rows(j).Cells(2).Value = dt.Rows(j).Item(1)
            dgv1.Rows(j).Cells(3).Value = dt.Rows(j).Item(2)
            dgv1.Rows(j).Cells(4).Value = dt.Rows(j).Item(3) 'Price
        Next
    End Sub

    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        ' Key code 13 (Enter) moves focus forward through from-date, to-date and distributor; 27
        ' (Escape) moves it back.
        If e.KeyCode = 13 Then
            dtpTo.Focus()
        End If
    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyCode = 13 Then
            cboDistributer.Focus()
        ElseIf e.KeyCode = 27 Then
            dtpFrom.Focus()
        End If
    End Sub

    Private Sub cboDistributer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDistributer.KeyDown
        If e.KeyCode = 27 Then
            dtpTo.Focus()
        End If
    End Sub

    Private Sub Btnprnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprnt.Click
        If dgv.Rows.Count > 0 Then
            ' With the add-row placeholder switched off, Rows.Count counts only data rows, so the
            ' loop skips the blank last row. It is switched back on once the report form has been
            ' shown.
            dgv.AllowUserToAddRows = False ' to remove empty row from datagrid
            Dim dtrpt As DataTable
            dtrpt = New DataTable

            dtrpt.Columns.Add("BillNo")
            dtrpt.Columns.Add("PDate")
            dtrpt.Columns.Add("Distributer")
            dtrpt.Columns.Add("Place")
            dtrpt.Columns.Add("Tax")
            dtrpt.Columns.Add("Discount")
            dtrpt.Columns.Add("Fright")
            dtrpt.Columns.Add("PayMode")
            dtrpt.Columns.Add("Totalamt")
            dtrpt.Columns.Add("PaidAmount")
            dtrpt.Columns.Add("BalanceAmount")
            dtrpt.Columns.Add("TotalAmount")
            dtrpt.Columns.Add("FDate")
            dtrpt.Columns.Add("TDate")
            For i As Integer = 0 To dgv.Rows.Count - 1
                dtrpt.Rows.Add()
                dtrpt.Rows(i).Item("BillNo") = dgv.Rows(i).Cells("colbillno").Value
                ' Only the date part of the purchase date is kept, in short date form.
                dtrpt.Rows(i).Item("PDate") = Convert.ToDateTime(dgv.Rows(i).Cells("colpdate").Value).ToShortDateString
                dtrpt.Rows(i).Item("Distributer") = dgv.Rows(i).Cells("colDistributer").Value
                dtrpt.Rows(i).Item("Place") = dgv.Rows(i).Cells("colplace").Value
                dtrpt.Rows(i).Item("Tax") = dgv.Rows(i).Cells("coltaxamt").Value
                dtrpt.Rows(i).Item("Discount") = dgv.Rows(i).Cells("coldiscount").Value
                dtrpt.Rows(i).Item("Fright") = dgv.Rows(i).Cells("colFright").Value
                dtrpt.Rows(i).Item("PayMode") = dgv.Rows(i).Cells("commode").Value
                dtrpt.Rows(i).Item("Totalamt") = dgv.Rows(i).Cells("colPrice").Value
                ' The grand totals and the searched date range are copied onto every report row,
                ' so each row carries the same values there.
                dtrpt.Rows(i).Item("PaidAmount") = txtpaid.Text.ToUpper.Trim
                dtrpt.Rows(i).Item("BalanceAmount") = txtbalamt.Text.ToUpper.Trim
                dtrpt.Rows(i).Item("TotalAmount") = txttotal.Text.ToUpper.Trim
                dtrpt.Rows(i).Item("FDate") = dtpFrom.Value.ToShortDateString
                dtrpt.Rows(i).Item("TDate") = dtpTo.Value.ToShortDateString

            Next i
            ' The report form receives the built table first and is shown afterwards.
            custmachine.rptpurchase(dtrpt)
            custmachine.Show()
            dgv.AllowUserToAddRows = True
        End If
    End Sub

    Private Sub btnAddCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCompany.Click
        ' The grid is switched to fill-width columns before the connection dialog opens modally.
        dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        NewConnectionDialog.ShowDialog()
    End Sub
End Class
