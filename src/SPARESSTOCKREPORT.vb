''' <summary>
''' Shows every spares stock row with status 0 and positive quantity, filtered by prefixes typed
''' into the category, sub-category and item boxes, and keeps a running stock value (price ×
''' quantity) in a label. Each keystroke in any filter box reruns loadreport, which clears and
''' refills the grid from the database. A SQL error during the first load closes the form and shows
''' the login form. The print button copies the visible grid into a new DataTable and hands it to
''' sparesstockprint.
''' </summary>
Public Class SPARESSTOCKREPORT
    Dim st As New sparesstockreportclass
    Dim con As New connectionclass
    Public Sub STOCKREPORT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            loadreport()
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    Sub loadreport()
        ' The label text doubles as the accumulator, read back with Val, so it must restart at 0
        ' before each refill.
        lblStockValue.Text = 0
        dgviewStock.Rows.Clear()
        Try
            Dim dt As New DataTable
            ' Each parameter gets a trailing %, so LIKE does a prefix match; an empty box becomes
            ' "%" and matches any non-null value.
            Dim da As New SqlClient.SqlDataAdapter("select itemname,quantity,batchcode,pprice,category,subcategory from spares_stock where status=0 and quantity>0 and category like @category and subcategory like @subcategory and itemname like @item ", con.sqlcon)
            da.SelectCommand.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = txtCat.Text.Trim + "%"
            da.SelectCommand.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = txtItem.Text.Trim + "%"
            da.SelectCommand.Parameters.Add("@subcategory", SqlDbType.VarChar, 500).Value = txtSubcat.Text.Trim + "%"
            da.Fill(dt)
            ' Columns are read by position in the SELECT order: 0 itemname, 1 quantity, 2
            ' batchcode, 3 pprice, 4 category, 5 subcategory.
            For i = 0 To dt.Rows.Count - 1
                Dim rowIndex = dgviewStock.Rows.Add()
                dgviewStock.Rows(rowIndex).Cells("colQuantity").Value = dt.Rows(i)(1)
                dgviewStock.Rows(rowIndex).Cells("colitemname").Value = dt.Rows(i)(0)
                dgviewStock.Rows(rowIndex).Cells("colBatchcode").Value = dt.Rows(i)(2)
                dgviewStock.Rows(rowIndex).Cells("colPrice").Value = Val(dt.Rows(i)(3))
                dgviewStock.Rows(rowIndex).Cells("colCategory").Value = dt.Rows(i)(4)
                dgviewStock.Rows(rowIndex).Cells("colSubCategory").Value = dt.Rows(i)(5)
                ' For example, pprice 12.5 and quantity 4 add 50 to the total.
                lblStockValue.Text = Val(lblStockValue.Text) + Val(Val(dt.Rows(i)(3)) * Val(dt.Rows(i)(1)))
            Next
        Catch ex As SqlClient.SqlException
            Throw
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub Btnprnt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btnprnt.Click
        If dgviewStock.Rows.Count > 0 Then
            ' Turning this off removes the blank new-row line, so the copy loop below sees only
            ' data rows.
            dgviewStock.AllowUserToAddRows = False
            Dim dt As New DataTable
            dt.Columns.Add("Item Name")
            dt.Columns.Add("Category")
            dt.Columns.Add("Sub Category")
            dt.Columns.Add("Batch Code")
            dt.Columns.Add("Quantity")
            dt.Columns.Add("Price")
            For i = 0 To dgviewStock.Rows.Count - 1
                dt.Rows.Add()
                dt.Rows(i)("Item Name") = dgviewStock.Rows(i).Cells("colitemname").Value
                dt.Rows(i)("Category") = dgviewStock.Rows(i).Cells("colCategory").Value
                dt.Rows(i)("Sub Category") = dgviewStock.Rows(i).Cells("colSubCategory").Value
                dt.Rows(i)("Batch Code") = dgviewStock.Rows(i).Cells("colBatchcode").Value
                dt.Rows(i)("Quantity") = dgviewStock.Rows(i).Cells("colQuantity").Value
                dt.Rows(i)("Price") = dgviewStock.Rows(i).Cells("colPrice").Value
            Next
            sparesstockprint.spareprint(dt)
            sparesstockprint.Show()
        End If
    End Sub

    Private Sub txtCat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCat.TextChanged
        loadreport()
    End Sub

    Private Sub txtItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItem.TextChanged
        loadreport()
    End Sub

    Private Sub txtSubcat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSubcat.TextChanged
        loadreport()
    End Sub
End Class
