' Lists sales invoices in a date range so the user can pick one for a return or open it in the
' sales entry form. When cb1 is checked, it lists paid sales accounts through the second
' connection instead. btnsearch_Click fills the grid, and both date pickers rerun it. Grid clicks
' pass the selected row to other forms, and the print button copies the grid into a table for
' custmachine.
Imports System.Data.SqlClient
Public Class SalesReturnList
    ''' <summary>
    ''' con supplies both sqlcon and dupcon; the loaders open each one only when it is closed and
    ''' close it after filling, so the connections are reused across calls.
    ''' </summary>
    Dim con As New connectionclass
    Dim fc As New Finantialclass
    Private Sub SalesReturnList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Because cb1 starts hidden, searches take the machine_sale_master branch unless it is
        ' shown elsewhere.
        cb1.Visible = False
        Dim dt As New DataTable
        dt = fc.fetch_fina_year()
        Try
            ' Shows the first two columns of the first row joined by a slash; if the year query
            ' returns no rows, the exception is swallowed and the box keeps its existing text.
            txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
        Catch ex As System.IndexOutOfRangeException

        End Try
    End Sub
    Function loadgriddup(ByVal fdate As String, ByVal tdate As String, ByVal fyear As String) As DataTable
        Dim dt As New DataTable
        ' Picks paid rows (status 1) whose invoice number does not end in "Return"; BETWEEN
        ' includes both dates.
        Dim da As New SqlDataAdapter("Select invoiceno,distributer,paydate from SalesAccounts where status=1 and  paydate between @fdate and @tdate and invoiceno not like '%Return' ", con.dupcon)
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate

        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function
    Function loadgrid(ByVal fdate As String, ByVal tdate As String) As DataTable
        Dim dt As New DataTable
        ' Grouping by invoiceno yields one row per invoice, with MAX taken for each other column.
        ' btnsearch reads columns 1 to 5 by position: invoiceno, customer, saledate, saletype and
        ' inno.
        Dim da As New SqlDataAdapter("SELECT        MAX(slno) AS Expr1, invoiceno, MAX(customer) AS Expr4, MAX(saledate) AS Expr5, MAX(saletype) AS Expr2, MAX(inno) AS Expr3 FROM machine_sale_master WHERE        (status = 1) AND (saledate BETWEEN @fdate AND @tdate) GROUP BY invoiceno", con.sqlcon)
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    Private Sub dtp1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged
        ' Any change to either picker reruns the search, so the grid always follows the current
        ' range.
        btnsearch_Click(sender, e)
    End Sub

    Private Sub dtp2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp2.ValueChanged
        btnsearch_Click(sender, e)
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        ' The select column hands the invoice number to SalesReturnDetails and runs its search; a
        ' blank invoice cell does nothing.
        If dgv.Columns(e.ColumnIndex).Name = "btnselect" Then
            If dgv.CurrentRow.Cells("colpno").Value = "" Then
                Exit Sub
            End If
            SalesReturnDetails.Show()
            SalesReturnDetails.txtInvoiceNo.Text = dgv.CurrentRow.Cells("colpno").Value.ToString
            SalesReturnDetails.btnsearch_Click(sender, e)
        End If

        ' Column 5 opens the sale for viewing with type, invoice number and details locked. For
        ' example, invoice "B17" checks rbopt2 and sets lbltype to "8b", while "A17" checks rbopt1
        ' and sets it to 8.
        If e.ColumnIndex = 5 Then
            machinesalesentry.Show()
            machinesalesentry.MdiParent = master1
            machinesalesentry.Location = New Point(0, 0)
            machinesalesentry.WindowState = FormWindowState.Normal
            If Mid(Trim(dgv.CurrentRow.Cells(0).Value), 1, 1) = "B" Then
                machinesalesentry.rbopt2.Checked = True
            Else
                machinesalesentry.rbopt1.Checked = True
            End If
            machinesalesentry.cboSaleType.Text = Trim(dgv.CurrentRow.Cells(3).Value)
            machinesalesentry.cboSaleType.Enabled = False
            machinesalesentry.txtInvoiceNo.Text = Trim(dgv.CurrentRow.Cells(0).Value)
            machinesalesentry.txtInvoiceNo.ReadOnly = True

            ' Cell 6 holds inno, copied there from loadgrid's sixth column.
            machinesalesentry.lblno.Text = Trim(dgv.CurrentRow.Cells(6).Value)
            machinesalesentry.lbltype.Text = IIf(Mid(Trim(dgv.CurrentRow.Cells(0).Value), 1, 1) = "B", "8b", 8)
            machinesalesentry.GroupBox2.Enabled = False
            ' The list closes once the entry form has been filled.
            Me.Close()

        End If
    End Sub
    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        Dim dt As New DataTable
        Dim i, r As Integer
        If cb1.Checked = True Then
            dt.Rows.Clear()
            ' The Clear on the fresh table has no effect, because dt is replaced by the loader's
            ' result.
            dt = loadgriddup(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, txtfyear.Text.Trim)
            dgv.Rows.Clear()
            For r = 0 To dt.Rows.Count - 1
                ' NewRowIndex is read before Add. Add inserts the row at the position of the
                ' placeholder new row, so i ends up indexing the row just added.
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells("colpno").Value = dt.Rows(r).Item(0)
                dgv.Rows(i).Cells("coldealer").Value = dt.Rows(r).Item(1)
                dgv.Rows(i).Cells("colrdate").Value = dt.Rows(r).Item(2)
            Next
        Else
            dt.Rows.Clear()
            dt = loadgrid(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString)
            dgv.Rows.Clear()
            For r = 0 To dt.Rows.Count - 1
                i = dgv.NewRowIndex
                ' An invoice that also has a status 0 master row is left out of the grid.
                If Not (IsSaleExist(dt.Rows(r).Item(1))) Then
                    dgv.Rows.Add()
                    dgv.Rows(i).Cells("colpno").Value = dt.Rows(r).Item(1)
                    dgv.Rows(i).Cells("coldealer").Value = dt.Rows(r).Item(2)
                    dgv.Rows(i).Cells("colrdate").Value = dt.Rows(r).Item(3)
                    dgv.Rows(i).Cells(3).Value = dt.Rows(r).Item(4)
                    dgv.Rows(i).Cells(6).Value = dt.Rows(r).Item(5)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns True when at least one status 0 row carries this invoice number, queried over
    ''' dupcon.
    ''' </summary>
    Private Function IsSaleExist(ByVal InvoiceNo As String) As Boolean

        Dim dr As SqlDataReader
        Dim sql As SqlCommand
        sql = New SqlCommand("select invoiceno from machine_sale_master where status=0 and invoiceno=@invoiceno", con.dupcon)

        sql.Parameters.Add("@InvoiceNo", SqlDbType.VarChar, 500).Value = InvoiceNo

        dr = sql.ExecuteReader
        If dr.HasRows = True Then
            IsSaleExist = True
        Else
            IsSaleExist = False
        End If
        dr.Close()
        Return IsSaleExist
    End Function
    Private Sub Btnprnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprnt.Click
        If dgv.Rows.Count > 0 Then
            ' Turning off the placeholder row means the loop copies only data rows; it is turned
            ' back on after printing.
            dgv.AllowUserToAddRows = False
            Dim dt As New DataTable
            dt.Columns.Add("BillNo")
            dt.Columns.Add("Dealer")
            dt.Columns.Add("ReturnDate")
            dt.Columns.Add("Date1")
            dt.Columns.Add("Date2")
            For i As Integer = 0 To dgv.Rows.Count - 1
                dt.Rows.Add()
                dt.Rows(i)("BillNo") = dgv.Rows(i).Cells("colpno").Value
                dt.Rows(i)("Dealer") = dgv.Rows(i).Cells("coldealer").Value
                dt.Rows(i)("ReturnDate") = dgv.Rows(i).Cells("colrdate").Value
                ' Every row repeats both picker texts, uppercased, so the report can show the
                ' searched range.
                dt.Rows(i)("Date1") = CStr(dtp1.Text.ToUpper.Trim)
                dt.Rows(i)("Date2") = CStr(dtp2.Text.ToUpper.Trim)

            Next
            ' The table is handed over before the form is shown.
            custmachine.salesreturnprint(dt)
            custmachine.Show()
            dgv.AllowUserToAddRows = True
        End If
    End Sub

End Class
