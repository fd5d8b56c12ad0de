Imports System.Data.SqlClient
''' <summary>
''' Spares moved from one engineer's stock to another's (eng_stock). The header goes to
''' StockTransferMaster2Engg with the giving engineer as purpose; each line goes to
''' Stocktransferdetails2engg with the receiving engineer in EngName.
''' </summary>
Public Class StkTransferToOther
    Dim tc As New Transferclass
    Dim op As New operations
    Dim sp As New sparespurchaseentryclass
    Dim sd As New servicedetailsclass
    Dim fc As New Finantialclass
    Dim con As New connectionclass
    Dim User As New clsUserRights
    ''' <summary>
    ''' The transfer loaded by Search: its id, giving engineer and lines, used by Modify.
    ''' </summary>
    Dim editid As String = ""
    Dim oldfrom As String = ""
    Dim olddetails As New DataTable

    Private Sub StkTransferToOther_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Try
                Dim dt As DataTable = fc.fetch_fina_year
                txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
            Catch ex As IndexOutOfRangeException
            End Try
            txtid.Text = fetch_id()
            btnModify.Enabled = False
            cboFrom.Items.Clear()
            cboTo.Items.Clear()
            For Each r As DataRow In New engineermasterclass().fetchdetailsengineerforloadgrid.Rows
                cboFrom.Items.Add(r("empname"))
                cboTo.Items.Add(r("empname"))
            Next
            User.SetUserRights(master2.lblUser.Text.Trim)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Next id "S" and a number, as Transferclass.fetch_id numbers StockTransferMaster.
    ''' </summary>
    Private Function fetch_id() As String
        Dim cmd As New SqlCommand("Select MAX(CAST(SUBSTRING(id, 2, LEN(id) - 1) AS bigint)) from StockTransferMaster2engg", con.dupcon)
        Dim n As Object = cmd.ExecuteScalar
        cmd.Connection.Close()
        If n Is Nothing OrElse IsDBNull(n) Then Return "S1"
        Return "S" & (n + 1)
    End Function

    Private Sub cboFrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFrom.SelectedIndexChanged
        cboCategory.Items.Clear()
        cboCategory.Items.AddRange(sp.LoadCategoryByEng(cboFrom.Text.Trim).ToArray)
    End Sub

    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        cboSubCategory.Items.Clear()
        cboSubCategory.Items.AddRange(sp.LoadSubCategoryByEng(cboCategory.Text.Trim, cboFrom.Text.Trim).ToArray)
    End Sub

    Private Sub cboSubCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubCategory.SelectedIndexChanged
        cboItem.Items.Clear()
        cboItem.Items.AddRange(sd.fetchsparesByEng(cboCategory.Text.Trim, cboSubCategory.Text.Trim, cboFrom.Text.Trim).ToArray)
    End Sub

    Private Sub cboItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItem.SelectedIndexChanged
        cboBatch.Items.Clear()
        Dim cmd As New SqlCommand("select batchcode from eng_stock where trn_qty-used_qty>0 and itemname=@item and category=@category and subcategory=@subcategory and engname=@engname", con.sqlcon)
        cmd.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = cboItem.Text.Trim
        cmd.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = cboCategory.Text.Trim
        cmd.Parameters.Add("@subcategory", SqlDbType.VarChar, 500).Value = cboSubCategory.Text.Trim
        cmd.Parameters.Add("@engname", SqlDbType.VarChar, 500).Value = cboFrom.Text.Trim
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            cboBatch.Items.Add(dr(0))
        End While
        dr.Close()
        cmd.Connection.Close()
    End Sub

    Private Sub cboBatch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBatch.TextChanged
        txtavailable.Text = available(cboCategory.Text.Trim, cboSubCategory.Text.Trim, cboItem.Text.Trim, cboBatch.Text.Trim)
    End Sub

    ''' <summary>
    ''' The giving engineer's balance of the batch, plus what the searched transfer took from the
    ''' same engineer, less what the grid already moves.
    ''' </summary>
    Private Function available(ByVal cat As String, ByVal subcat As String, ByVal item As String, ByVal batch As String) As Double
        Dim q As Double = op.CheckNegativeStockWithCategory(cat, subcat, item, 0, batch, cboFrom.Text.Trim)
        If editid <> "" And cboFrom.Text.Trim = oldfrom Then
            For Each o As DataRow In olddetails.Rows
                If o("Category") = cat And o("subcategory") = subcat And o("item") = item And o("bcode") = batch Then q += o("qty")
            Next
        End If
        For Each r As DataGridViewRow In dgv.Rows
            If r.Cells("colCategory").Value = cat And r.Cells("colSubCategory").Value = subcat And r.Cells("colItem").Value = item And r.Cells("colBatch").Value = batch Then q -= r.Cells("colQty").Value
        Next
        Return q
    End Function

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If cboFrom.Text.Trim = "" Then
            MsgBox("Please select an engineer", MsgBoxStyle.Information, Me.Text)
            cboFrom.Focus()
        ElseIf cboItem.Text.Trim = "" Then
            MsgBox("Please select an item", MsgBoxStyle.Information, "Select Item")
            cboItem.Focus()
        ElseIf cboBatch.Text.Trim = "" Then
            MsgBox("Please select batchcode", MsgBoxStyle.Information, "Select Item")
            cboBatch.Focus()
        ElseIf Not IsNumeric(txtQty.Text.Trim) OrElse Val(txtQty.Text) <= 0 Then
            MsgBox("Please enter quantity", MsgBoxStyle.Information, "Quantity")
            txtQty.Focus()
        ElseIf Val(txtQty.Text) > available(cboCategory.Text.Trim, cboSubCategory.Text.Trim, cboItem.Text.Trim, cboBatch.Text.Trim) Then
            MsgBox("Quantity is more than stock", MsgBoxStyle.Information, "Stock")
            txtQty.Focus()
        Else
            dgv.Rows.Add(cboCategory.Text.Trim, cboSubCategory.Text.Trim, cboItem.Text.Trim, cboBatch.Text.Trim, Val(txtQty.Text))
            txtQty.Clear()
            cboBatch_TextChanged(sender, e)
        End If
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        If e.RowIndex >= 0 AndAlso dgv.Columns(e.ColumnIndex).Name = "btnRemove" Then dgv.Rows.RemoveAt(e.RowIndex)
    End Sub

    Private Function checkentry() As Boolean
        If cboFrom.Text.Trim = "" Or cboTo.Text.Trim = "" Then
            MsgBox("Please select an engineer", MsgBoxStyle.Information, Me.Text)
        ElseIf cboFrom.Text.Trim = cboTo.Text.Trim Then
            MsgBox("Please select another engineer to transfer", MsgBoxStyle.Information, Me.Text)
            cboTo.Focus()
        ElseIf dgv.Rows.Count = 0 Then
            MsgBox("Please add the items", MsgBoxStyle.Information, Me.Text)
        Else
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' One line: the detail row, then the quantity off the giving engineer and onto the receiving
    ''' one.
    ''' </summary>
    Private Sub savedetail(ByVal id As String, ByVal r As DataGridViewRow)
        Dim cat As String = r.Cells("colCategory").Value
        Dim subcat As String = r.Cells("colSubCategory").Value
        Dim item As String = r.Cells("colItem").Value
        Dim batch As String = r.Cells("colBatch").Value
        Dim qty As Double = r.Cells("colQty").Value
        Dim cmd As New SqlCommand("INSERT INTO Stocktransferdetails2engg (id, item, bcode, qty, tdate, fina_year, Category, subcategory, EngName) VALUES (@id, @item, @bcode, @qty, @tdate, @fina_year, @Category, @subcategory, @EngName)", con.dupcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = item
        cmd.Parameters.Add("@bcode", SqlDbType.VarChar, 500).Value = batch
        cmd.Parameters.Add("@qty", SqlDbType.Float).Value = qty
        cmd.Parameters.Add("@tdate", SqlDbType.DateTime).Value = dtpdate.Value.Date
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = txtfyear.Text.Trim
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = cat
        cmd.Parameters.Add("@subcategory", SqlDbType.VarChar, 500).Value = subcat
        cmd.Parameters.Add("@EngName", SqlDbType.VarChar, 550).Value = cboTo.Text.Trim
        cmd.ExecuteNonQuery()
        cmd.Connection.Close()
        tc.ReduceStock(cat, subcat, item, batch, cboFrom.Text.Trim, qty)
        If tc.StockAlreadyExist(cat, subcat, item, batch, cboTo.Text.Trim) Then
            tc.AddStock(cat, subcat, item, batch, cboTo.Text.Trim, qty)
        Else
            tc.InsertStock(cat, subcat, item, batch, cboTo.Text.Trim, qty)
        End If
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Not checkentry() Then Exit Sub
        Try
            txtid.Text = fetch_id()
            Dim cmd As New SqlCommand("INSERT INTO StockTransferMaster2engg (id, purpose, trans_date, fina_year) VALUES (@id, @purpose, @trans_date, @fina_year)", con.dupcon)
            cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = txtid.Text
            cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = cboFrom.Text.Trim
            cmd.Parameters.Add("@trans_date", SqlDbType.DateTime).Value = dtpdate.Value.Date
            cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = txtfyear.Text.Trim
            If cmd.ExecuteNonQuery() = 1 Then
                For Each r As DataGridViewRow In dgv.Rows
                    savedetail(txtid.Text, r)
                Next
                MsgBox("Stock transferred successfully", MsgBoxStyle.Information, Me.Text)
                btnRefresh_Click(sender, e)
            End If
            cmd.Connection.Close()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim m As New DataTable
        Dim da As New SqlDataAdapter("select purpose,trans_date from StockTransferMaster2engg where id=@id and status=0", con.dupcon)
        da.SelectCommand.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = txtsearch.Text.Trim
        da.Fill(m)
        If m.Rows.Count = 0 Then
            da.SelectCommand.Connection.Close()
            MsgBox("No such transfer", MsgBoxStyle.Information, Me.Text)
            txtsearch.Focus()
            Exit Sub
        End If
        olddetails = New DataTable
        da.SelectCommand.CommandText = "select Category, subcategory, item, bcode, qty, EngName from Stocktransferdetails2engg where id=@id and status=0"
        da.Fill(olddetails)
        da.SelectCommand.Connection.Close()
        editid = txtsearch.Text.Trim
        oldfrom = m.Rows(0)("purpose")
        txtid.Text = editid
        cboFrom.Text = oldfrom
        dtpdate.Value = m.Rows(0)("trans_date")
        dgv.Rows.Clear()
        For Each d As DataRow In olddetails.Rows
            cboTo.Text = d("EngName")
            dgv.Rows.Add(d("Category"), d("subcategory"), d("item"), d("bcode"), d("qty"))
        Next
        btnSubmit.Enabled = False
        btnModify.Enabled = True
    End Sub

    ''' <summary>
    ''' Moves the searched transfer's quantities back to the giving engineer, then saves the grid
    ''' again under the same id.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If User.Right_To_Mod_Trn = False Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Not checkentry() Then Exit Sub
        Try
            For Each o As DataRow In olddetails.Rows
                tc.AddStock(o("Category"), o("subcategory"), o("item"), o("bcode"), oldfrom, o("qty"))
                tc.ReduceStock(o("Category"), o("subcategory"), o("item"), o("bcode"), o("EngName"), o("qty"))
            Next
            tc.deleteTransferdetailsByengg(editid)
            For Each r As DataGridViewRow In dgv.Rows
                savedetail(editid, r)
            Next
            tc.updatemasterByEngg(editid, cboFrom.Text.Trim, dtpdate.Value.Date)
            MsgBox("Transfer modified successfully", MsgBoxStyle.Information, Me.Text)
            btnRefresh_Click(sender, e)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        editid = ""
        oldfrom = ""
        olddetails = New DataTable
        dgv.Rows.Clear()
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then c.Text = ""
        Next
        btnSubmit.Enabled = True
        StkTransferToOther_Load(sender, e)
    End Sub
End Class
