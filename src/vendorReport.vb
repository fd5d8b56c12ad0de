' Builds a per-vendor stock report over a date range on a form, reading through the two
' connections held by connectionclass. Changing either date picker reloads the distinct vendors
' from purchasedetails. Picking a vendor fills the batch-code list with "All" followed by that
' vendor's distinct batch codes, and picking a batch code fills the grid. With cb1 checked, each
' grid row is a purchase line whose purchased quantity, sold count, balance and stock value are
' queried and summed into three totals; unchecked, rows come from salesdetails with a customer
' name looked up per invoice. Every query helper opens its connection only when it is closed and
' closes it before returning, so the calls run one after another.
Imports System.Data.SqlClient
Public Class vendorReport
    ''' <summary>
    ''' Shared by every query helper here; they use either its sqlcon or its dupcon connection and
    ''' leave both closed when they return.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Also run by both date pickers' ValueChanged handlers, so the vendor list always matches the
    ''' current range. The batch-code list is not touched here.
    ''' </summary>
    Private Sub SalesReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dealer As New ArrayList
        ' Each picker value becomes its short date string and is implicitly converted back to the
        ' DateTime parameter, so the time of day is dropped and both range ends fall at midnight.
        dealer = fetch_dealer_dup(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString)
        cbodealer.Items.Clear()
        For i = 0 To dealer.Count - 1
            cbodealer.Items.Add(dealer(i))
        Next
    End Sub

    ''' <summary>
    ''' Returns the distinct batch codes of active (status 0) purchase rows for one vendor in the
    ''' range. The vendor text arrives trimmed and upper-cased from the combo box. An empty
    ''' ArrayList means no matches.
    ''' </summary>
    Function fetch_bcode_dup(ByVal fdate As DateTime, ByVal tdate As DateTime, ByVal dealer As String) As ArrayList
        Dim cmd As New SqlCommand("select distinct(bcode) from purchasedetails where status=0 and dop between @fdate and @tdate and ventor=@ventor", con.dupcon)
        cmd.Parameters.Add("@fdate", SqlDbType.DateTime, 300).Value = fdate
        cmd.Parameters.Add("@tdate", SqlDbType.DateTime, 300).Value = tdate
        cmd.Parameters.Add("@ventor", SqlDbType.VarChar, 500).Value = dealer
        Dim arr As New ArrayList
        Dim dr As SqlDataReader
        ' The connection is opened only when closed. It is closed again after the reader, so a
        ' caller never finds it left open.
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            arr.Add(dr.Item(0))
        End While
        dr.Close()
        con.dupcon.Close()
        Return arr
    End Function
    ''' <summary>
    ''' Same pattern as the vendor batch-code query, but it reads salesdetails over sqlcon by sale
    ''' date, with no vendor filter.
    ''' </summary>
    Function fetch_bcode_org(ByVal fdate As DateTime, ByVal tdate As DateTime) As ArrayList
        Dim cmd As New SqlCommand("select distinct(bcode) from salesdetails where status=0 and sop between @fdate and @tdate", con.sqlcon)
        cmd.Parameters.Add("@fdate", SqlDbType.DateTime, 300).Value = fdate
        cmd.Parameters.Add("@tdate", SqlDbType.DateTime, 300).Value = tdate
        Dim arr As New ArrayList
        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            arr.Add(dr.Item(0))
        End While
        dr.Close()
        con.sqlcon.Close()
        Return arr
    End Function

    ''' <summary>
    ''' Supplies the vendor combo box: distinct vendor names from active purchase rows dated in the
    ''' range, in the order the server returns them.
    ''' </summary>
    Function fetch_dealer_dup(ByVal fdate As DateTime, ByVal tdate As DateTime) As ArrayList
        Dim cmd As New SqlCommand("select distinct(ventor) from purchasedetails where status=0 and DOP between @fdate and @tdate", con.dupcon)
        cmd.Parameters.Add("@fdate", SqlDbType.DateTime, 300).Value = fdate
        cmd.Parameters.Add("@tdate", SqlDbType.DateTime, 300).Value = tdate

        Dim arr As New ArrayList
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            arr.Add(dr.Item(0))
        End While
        dr.Close()
        con.dupcon.Close()
        Return arr
    End Function
    ''' <summary>
    ''' Rebuilds the grid and the three totals for the chosen batch code. Index 0 is the "All" entry
    ''' added first by the vendor handler, so it means no batch filter. cb1 decides whether
    ''' purchase-side stock rows or sales-side rows are shown.
    ''' </summary>
    Private Sub cbobatchcode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobatchcode.SelectedIndexChanged
        Dim dt As New DataTable
        Dim i As Integer
        Dim cust As String
        Dim balance As Double = 0
        Dim pqty, sqty As Double
        Dim rowindex As Integer
        ' Totals are reset so each selection recomputes them from scratch instead of adding onto
        ' the previous report.
        txttotsv.Text = 0
        txtpsv.Text = 0
        txtssv.Text = 0


        ' Purchase path over dupcon. The result columns are read by position in the query's select
        ' order: 0 company, 1 item, 2 unit price (up), 3 batch code.
        If cb1.Checked = True Then
            ' "All" uses the query without a batch-code condition. Any other index filters on the
            ' selected code, upper-cased like the vendor.
            If cbobatchcode.SelectedIndex = 0 Then
                dt = fetch_details_dupall(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, cbodealer.Text.Trim.ToUpper, txtfyear.Text.Trim)
                dgv.Rows.Clear()
                For i = 0 To dt.Rows.Count - 1
                    ' NewRowIndex is read before Add. This relies on the grid showing its new-row
                    ' placeholder, whose index the added row then takes.
                    rowindex = dgv.NewRowIndex
                    dgv.Rows().Add()
                    dgv.Rows(rowindex).Cells("colslno").Value = i + 1
                    dgv.Rows(rowindex).Cells("colitem").Value = dt.Rows(i).Item(1)
                    dgv.Rows(rowindex).Cells("colcompany").Value = dt.Rows(i).Item(0)
                    dgv.Rows(rowindex).Cells("colbatchcode").Value = dt.Rows(i).Item(3)
                    dgv.Rows(rowindex).Cells("colup").Value = dt.Rows(i).Item(2)
                    ' Two more queries run for every row, so a report with n rows costs 2n extra
                    ' round trips on dupcon.
                    pqty = fetch_pqty(dt.Rows(i).Item(0), dt.Rows(i).Item(1), dt.Rows(i).Item(3), cbodealer.Text.Trim.ToUpper, dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString)
                    dgv.Rows(rowindex).Cells("colqty").Value = pqty
                    sqty = fetch_sqty(dt.Rows(i).Item(0), dt.Rows(i).Item(1), dt.Rows(i).Item(3), cbodealer.Text.Trim.ToUpper, dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString)
                    dgv.Rows(rowindex).Cells("colsqty").Value = sqty
                    ' Example: purchased 10, sold 3 and unit price 250 give balance 7 and stock
                    ' value 1750. The total gains 1750, txtpsv gains 10*250=2500, and txtssv gains
                    ' 3*250=750.
                    balance = pqty - sqty
                    dgv.Rows(rowindex).Cells("colbalance").Value = balance
                    dgv.Rows(rowindex).Cells("colstockval").Value = dt.Rows(i).Item(2) * balance
                    txttotsv.Text = Val(txttotsv.Text) + dgv.Rows(rowindex).Cells("colstockval").Value

                    ' Val re-reads the running total from the textbox text, so the textbox itself
                    ' is the accumulator across loop iterations.
                    txtpsv.Text = Val(txtpsv.Text) + Val(dgv.Rows(rowindex).Cells("colqty").Value * Val(dgv.Rows(rowindex).Cells("colup").Value))
                    txtssv.Text = Val(txtssv.Text) + Val(dgv.Rows(rowindex).Cells("colsqty").Value * Val(dgv.Rows(rowindex).Cells("colup").Value))
                Next
            Else
                ' Same row building as the "All" branch. Only the source query differs, adding the
                ' bcode condition.
                dt = fetch_details_dup(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, cbobatchcode.Text.Trim.ToUpper, cbodealer.Text.Trim.ToUpper, txtfyear.Text.Trim)
                dgv.Rows.Clear()
                For i = 0 To dt.Rows.Count - 1
                    rowindex = dgv.NewRowIndex
                    dgv.Rows().Add()
                    dgv.Rows(rowindex).Cells("colslno").Value = i + 1
                    dgv.Rows(rowindex).Cells("colitem").Value = dt.Rows(i).Item(1)
                    dgv.Rows(rowindex).Cells("colcompany").Value = dt.Rows(i).Item(0)
                    dgv.Rows(rowindex).Cells("colbatchcode").Value = dt.Rows(i).Item(3)
                    dgv.Rows(rowindex).Cells("colup").Value = dt.Rows(i).Item(2)
                    pqty = fetch_pqty(dt.Rows(i).Item(0), dt.Rows(i).Item(1), dt.Rows(i).Item(3), cbodealer.Text.Trim.ToUpper, dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString)
                    dgv.Rows(rowindex).Cells("colqty").Value = pqty
                    sqty = fetch_sqty(dt.Rows(i).Item(0), dt.Rows(i).Item(1), dt.Rows(i).Item(3), cbodealer.Text.Trim.ToUpper, dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString)
                    dgv.Rows(rowindex).Cells("colsqty").Value = sqty
                    balance = pqty - sqty
                    dgv.Rows(rowindex).Cells("colbalance").Value = balance
                    dgv.Rows(rowindex).Cells("colstockval").Value = dt.Rows(i).Item(2) * balance
                    txttotsv.Text = Val(txttotsv.Text) + dgv.Rows(rowindex).Cells("colstockval").Value

                    txtpsv.Text = Val(txtpsv.Text) + Val(dgv.Rows(rowindex).Cells("colqty").Value * Val(dgv.Rows(rowindex).Cells("colup").Value))
                    txtssv.Text = Val(txtssv.Text) + Val(dgv.Rows(rowindex).Cells("colsqty").Value * Val(dgv.Rows(rowindex).Cells("colup").Value))
                Next
            End If
        Else
            ' Sales path over sqlcon. Passing Nothing for "All" becomes a NULL parameter, which
            ' makes "@bcode is null" true and matches every batch code. Only the vendor, date,
            ' quantity and customer columns are filled.
            dt = fetch_details_org(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, If(cbobatchcode.SelectedIndex = 0, Nothing, cbobatchcode.Text.Trim))
            dgv.Rows.Clear()
            For i = 0 To dt.Rows.Count - 1
                rowindex = dgv.NewRowIndex
                dgv.Rows().Add()
                dgv.Rows(rowindex).Cells("colslno").Value = i + 1
                dgv.Rows(rowindex).Cells("colventor").Value = dt.Rows(i).Item(1)
                dgv.Rows(rowindex).Cells("coldate").Value = dt.Rows(i).Item(2)
                dgv.Rows(rowindex).Cells("colqty").Value = dt.Rows(i).Item(3)
                ' Column 0 of the sales query is invoiceNo, which is used to look up the customer
                ' in salesmaster. The adapter has already closed sqlcon, so this call reopens it.
                cust = fetch_custname_org(dt.Rows(i).Item(0))
                dgv.Rows(rowindex).Cells("colcust").Value = cust
            Next
        End If


    End Sub
    Function fetch_details_org(ByVal fdate As DateTime, ByVal tdate As DateTime, ByVal bcode As String) As DataTable
        Dim cmd As New SqlDataAdapter("select invoiceNo,ventor,sop,qty from salesdetails where status=0 and sop between @fdate and @tdate and (@bcode is null or bcode=@bcode)", con.sqlcon)
        cmd.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 300).Value = fdate
        cmd.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 300).Value = tdate
        ' CObj lets both branches of If share the Object type, so either DBNull or the string can
        ' be assigned as the parameter value.
        cmd.SelectCommand.Parameters.Add("@bcode", SqlDbType.VarChar, 300).Value = If(bcode Is Nothing, DBNull.Value, CObj(bcode))
        Dim arr As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        cmd.Fill(arr)
        con.sqlcon.Close()
        Return arr
    End Function

    ''' <summary>
    ''' Distinct company, item, unit price and batch-code combinations from active purchases for one
    ''' vendor, batch code and fina_year value within the range. Identical lines from several
    ''' purchases collapse into one grid row.
    ''' </summary>
    Function fetch_details_dup(ByVal fdate As DateTime, ByVal tdate As DateTime, ByVal bcode As String, ByVal ventor As String, ByVal fyear As String) As DataTable
        Dim cmd As New SqlDataAdapter("select distinct company,item,up,bcode from purchasedetails where fina_year=@fina_year and status=0 and ventor=@ventor and bcode=@bcode and dop between @fdate and @tdate ", con.dupcon)
        cmd.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 300).Value = fdate
        cmd.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 300).Value = tdate
        cmd.SelectCommand.Parameters.Add("@bcode", SqlDbType.VarChar, 300).Value = bcode
        cmd.SelectCommand.Parameters.Add("@ventor", SqlDbType.VarChar, 500).Value = ventor
        cmd.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        Dim arr As New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        cmd.Fill(arr)
        con.dupcon.Close()
        Return arr
    End Function
    ''' <summary>
    ''' Same as the single-batch query without the bcode condition. It backs the "All" choice and
    ''' yields every batch code of the vendor.
    ''' </summary>
    Function fetch_details_dupall(ByVal fdate As DateTime, ByVal tdate As DateTime, ByVal ventor As String, ByVal fyear As String) As DataTable
        Dim cmd As New SqlDataAdapter("select distinct company,item,up,bcode from purchasedetails where fina_year=@fina_year and status=0 and ventor=@ventor  and dop between @fdate and @tdate ", con.dupcon)
        cmd.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 300).Value = fdate
        cmd.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 300).Value = tdate
        cmd.SelectCommand.Parameters.Add("@ventor", SqlDbType.VarChar, 500).Value = ventor
        cmd.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        Dim arr As New DataTable
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        cmd.Fill(arr)
        con.dupcon.Close()
        Return arr
    End Function
    ''' <summary>
    ''' Returns the customer name on the active salesmaster row for an invoice. If no row matches,
    ''' the variable is never assigned and Nothing is returned.
    ''' </summary>
    Function fetch_custname_org(ByVal invoice As String) As String
        Dim cmd As New SqlCommand("select custname from salesmaster where status=0 and invoiceNo=@invoiceNo", con.sqlcon)
        cmd.Parameters.Add("@invoiceNo", SqlDbType.VarChar, 300).Value = invoice
        Dim coloumn As String
        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        dr = cmd.ExecuteReader
        ' If several active rows share the invoice number, each read overwrites the value, so the
        ' last row read wins.
        While dr.Read
            coloumn = dr.Item(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return coloumn
    End Function
    ''' <summary>
    ''' Same lookup as the sqlcon version, run against dupcon instead.
    ''' </summary>
    Function fetch_custname_dup(ByVal invoice As String) As String
        Dim cmd As New SqlCommand("select custname from salesmaster where status=0 and invoiceNo=@invoiceNo", con.dupcon)
        cmd.Parameters.Add("@invoiceNo", SqlDbType.VarChar, 300).Value = invoice
        Dim coloumn As String
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            coloumn = dr.Item(0)
        End While
        dr.Close()
        con.dupcon.Close()
        Return coloumn
    End Function

    ''' <summary>
    ''' Purchased quantity for one company, item, batch code and vendor in the range, summed over
    ''' active purchasedetails rows. The aggregate yields a single row, and the result is returned
    ''' as an Integer.
    ''' </summary>
    Function fetch_pqty(ByVal company As String, ByVal item As String, ByVal bcode As String, ByVal ventor As String, ByVal fdate As DateTime, ByVal tdate As DateTime) As Integer
        Dim cmd As New SqlCommand("select sum(quantity) from purchasedetails where status=0 and company=@company and item=@item  and ventor=@ventor and bcode=@bcode and dop between @fdate and @tdate", con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@item", SqlDbType.VarChar, 300).Value = item
        cmd.Parameters.Add("@bcode", SqlDbType.VarChar, 300).Value = bcode
        cmd.Parameters.Add("@ventor", SqlDbType.VarChar, 300).Value = ventor
        cmd.Parameters.Add("@fdate", SqlDbType.DateTime, 300).Value = fdate
        cmd.Parameters.Add("@tdate", SqlDbType.DateTime, 300).Value = tdate
        Dim coloumn As Integer
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        ' The sum arrives as Object and is converted to Integer on assignment.
        While dr.Read
            coloumn = dr.Item(0)
        End While
        dr.Close()
        con.dupcon.Close()
        Return coloumn
    End Function

    ''' <summary>
    ''' Sold figure for the same combination, taken as the count of active machine_sale_details
    ''' rows. Each sale row counts as one unit, and item is matched against the model column.
    ''' </summary>
    Function fetch_sqty(ByVal company As String, ByVal item As String, ByVal bcode As String, ByVal ventor As String, ByVal fdate As DateTime, ByVal tdate As DateTime) As Integer
        Dim cmd As New SqlCommand("select count(*) from machine_sale_details where status=0 and company=@company and model=@model  and ventor=@ventor and bcode=@bcode and sop between @fdate and @tdate", con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = item
        cmd.Parameters.Add("@bcode", SqlDbType.VarChar, 300).Value = bcode
        cmd.Parameters.Add("@ventor", SqlDbType.VarChar, 300).Value = ventor
        cmd.Parameters.Add("@fdate", SqlDbType.DateTime, 300).Value = fdate
        cmd.Parameters.Add("@tdate", SqlDbType.DateTime, 300).Value = tdate
        Dim coloumn As Integer
        Dim dr As SqlDataReader
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        dr = cmd.ExecuteReader
        While dr.Read
            ' count(*) gives one non-null row. The DBNull branch maps a null result to 0, and with
            ' no row at all the Integer default of 0 is returned.
            If dr.Item(0) Is DBNull.Value Then
                coloumn = 0
            Else
                coloumn = dr.Item(0)
            End If
        End While
        dr.Close()
        con.dupcon.Close()
        Return coloumn
    End Function

    ''' <summary>
    ''' Reuses the form's load logic so the vendor list follows the new start date.
    ''' </summary>
    Private Sub dtp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged
        SalesReport_Load(sender, e)
    End Sub

    Private Sub dtp2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp2.ValueChanged
        SalesReport_Load(sender, e)
    End Sub

    ''' <summary>
    ''' Clears the shown batch code and rebuilds the list with "All" at index 0. The batch-code
    ''' handler depends on that position to choose its unfiltered queries.
    ''' </summary>
    Private Sub cbodealer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbodealer.SelectedIndexChanged
        cbobatchcode.Text = ""
        Dim bcode As New ArrayList
        bcode = fetch_bcode_dup(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, cbodealer.Text.Trim.ToUpper)
        cbobatchcode.Items.Clear()
        cbobatchcode.Items.Add("All")
        For i = 0 To bcode.Count - 1
            cbobatchcode.Items.Add(bcode(i))
        Next
    End Sub

    ''' <summary>
    ''' Enter moves forward along dtp1, dtp2, cbodealer, cbobatchcode, and Escape in the later
    ''' controls steps back one; these key handlers only move focus.
    ''' </summary>
    Private Sub dtp1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp1.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtp2.Focus()
        End If
    End Sub

    Private Sub dtp2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp2.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbodealer.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            dtp1.Focus()
        End If
    End Sub

    Private Sub cbodealer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbodealer.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbobatchcode.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            dtp2.Focus()
        End If
    End Sub

    Private Sub cbobatchcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbobatchcode.KeyDown
        If e.KeyCode = Keys.Escape Then
            cbodealer.Focus()
        End If
    End Sub
End Class
