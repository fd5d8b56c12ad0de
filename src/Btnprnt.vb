''' <summary>
''' Form that lists purchase records whose paydate falls between two picked dates, then opens one in
''' a detail form or sends the list to print. A search runs when the button is clicked or when
''' either date picker changes. cb1 picks the query: loadgriddup reads con.dupcon for rows whose pno
''' is '0', and loadgrid reads con.sqlcon for rows whose purchase_no is not '0'. Both results fill
''' the grid columns colpno, coldealer and colrdate, which the select button and the print button
''' then read back.
''' </summary>
Public Class Btnprnt
    Dim con As New connectionclass
    Dim bank As New bankdetailsclass
    Dim oe As New otherexpensesclass
    Dim op As New operations
    Dim balance As Double
    Dim fc As New Finantialclass

    Private Sub PurchaseReturnList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtfn As New DataTable
        dtfn = fc.fetch_fina_year()
        Try
            ' Joins the first two columns of the first row with a slash, so values A and B show as
            ' "A/B"; with no rows the exception is swallowed and the textbox keeps its text.
            txtfyear.Text = (dtfn.Rows(0)(0) & "/" & dtfn.Rows(0)(1))
        Catch ex1 As IndexOutOfRangeException
        End Try
    End Sub


    Function loadgriddup(ByVal fdate As String, ByVal tdate As String, ByVal fyear As String) As DataTable
        Dim dt As New DataTable
        ' BETWEEN includes both ends, so records on the from and to dates are returned when their
        ' stored time falls inside the range.
        Dim da As New SqlClient.SqlDataAdapter("Select pno,dealer,DOP from PurchaseAccounts where status=1 and  paydate between @fdate and @tdate and pno='0' ", con.dupcon)
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        ' The connection is opened only when closed, and it is closed after Fill in either case.
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        da.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function

    Function loadgrid(ByVal fdate As String, ByVal tdate As String) As DataTable
        Dim dt As New DataTable
        ' Same filter as loadgriddup but on the other connection, keeping only rows whose
        ' purchase_no is not '0'.
        Dim da As New SqlClient.SqlDataAdapter("Select purchase_no,Distributer,paydate from PurchaseAccounts where status=1 and paydate between @fdate and @tdate and purchase_no<>'0' ", con.sqlcon)
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Changing either date reruns the search, so the grid follows the pickers without a click.
    ''' </summary>
    Private Sub dtp1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged
        btnsearch_Click(sender, e)
    End Sub

    Private Sub dtp2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp2.ValueChanged
        btnsearch_Click(sender, e)
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        If dgv.Columns(e.ColumnIndex).Name = "btnselect" Then
            ' Rows with an empty purchase number are ignored.
            If dgv.CurrentRow.Cells("colpno").Value = "" Then
                Exit Sub
            End If
            purchaseReturnDetails.Show()
            ' Removes "mpu" from the number before loading it into the details form's search box,
            ' then runs that form's search and hides its search button.
            purchaseReturnDetails.txtsearch.Text = dgv.CurrentRow.Cells("colpno").Value.ToString.Replace("mpu", "")
            purchaseReturnDetails.btnsearch_Click(sender, e)
            purchaseReturnDetails.btnsearch.Visible = False


        End If
    End Sub

    Private Sub btnsearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        Dim dt As New DataTable
        If cb1.Checked = True Then
            dt.Rows.Clear()
            dt = loadgriddup(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString, txtfyear.Text.Trim)
            ' NewRowIndex is where the next Add lands, so cells are filled on the row just added;
            ' query columns 0 to 2 map by position to number, dealer and date.
            dgv.Rows.Clear()
            For i = 0 To dt.Rows.Count - 1
                Dim m As Integer
                m = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(m).Cells("colpno").Value = dt.Rows(i).Item(0)
                dgv.Rows(m).Cells("coldealer").Value = dt.Rows(i).Item(1)
                dgv.Rows(m).Cells("colrdate").Value = dt.Rows(i).Item(2)
            Next
        Else
            dt.Rows.Clear()
            dt = loadgrid(dtp1.Value.ToShortDateString, dtp2.Value.ToShortDateString)
            dgv.Rows.Clear()
            For i = 0 To dt.Rows.Count - 1
                Dim m As Integer
                m = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(m).Cells("colpno").Value = dt.Rows(i).Item(0)
                dgv.Rows(m).Cells("coldealer").Value = dt.Rows(i).Item(1)
                dgv.Rows(m).Cells("colrdate").Value = dt.Rows(i).Item(2)
            Next
        End If

    End Sub

    Private Sub Btnprnt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprnt1.Click
        If dgv.Rows.Count > 0 Then
            ' Turning off AllowUserToAddRows removes the blank entry row, so Rows.Count counts
            ' data rows only; it is turned back on after printing.
            dgv.AllowUserToAddRows = False
            Dim printdt As New DataTable
            printdt.Columns.Add("PNo")
            printdt.Columns.Add("Dealer")
            printdt.Columns.Add("ReturnDate")
            printdt.Columns.Add("Date1")
            printdt.Columns.Add("Date2")
            ' Both date picker texts, upper-cased, are repeated on every row as Date1 and Date2.
            For i = 0 To dgv.Rows.Count - 1
                printdt.Rows.Add()
                printdt.Rows(i)("PNo") = dgv.Rows(i).Cells("colpno").Value
                printdt.Rows(i)("Dealer") = dgv.Rows(i).Cells("coldealer").Value
                printdt.Rows(i)("ReturnDate") = dgv.Rows(i).Cells("colrdate").Value
                printdt.Rows(i)("Date1") = dtp1.Text.ToUpper.Trim
                printdt.Rows(i)("Date2") = dtp2.Text.ToUpper.Trim

            Next
            ' The filled table is handed to custmachine before that form is shown.
            custmachine.purchasereturnprint(printdt)
            custmachine.Show()
            dgv.AllowUserToAddRows = True
        End If
    End Sub
End Class
