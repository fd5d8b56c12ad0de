Imports System.Data.SqlClient
''' <summary>
''' Spares moved from one engineer's stock to another's (eng_stock): the stock transfer whose
''' purpose (cboFrom) is the giving engineer. The header goes to StockTransferMaster2Engg; each
''' line goes to Stocktransferdetails2engg with the receiving engineer (cboTo) in EngName.
''' </summary>
Public Class StkTransferToOther
    ''' <summary>
    ''' Used only by Items, which lists the spares the giving engineer holds.
    ''' </summary>
    Dim sd As New servicedetailsclass

    ''' <summary>
    ''' The base form's purpose box under a second name. Search therefore writes the stored purpose,
    ''' which is the giving engineer, into it, and its SelectedIndexChanged event drives
    ''' cboFrom_SelectedIndexChanged.
    ''' </summary>
    Friend ReadOnly Property cboFrom() As ComboBox
        Get
            Return cbopurpose
        End Get
    End Property

    ''' <summary>
    ''' Next id "S" and a number, as Transferclass.fetch_id numbers StockTransferMaster.
    ''' </summary>
    Protected Overrides Function NewId() As String
        ' The first character of each id is dropped and the rest is read as a number, so the
        ' largest of "S9" and "S12" is 12.
        Dim cmd As New SqlCommand("Select MAX(CAST(SUBSTRING(id, 2, LEN(id) - 1) AS bigint)) from StockTransferMaster2engg", con.dupcon)
        Dim n As Object = cmd.ExecuteScalar
        cmd.Connection.Close()
        ' MAX over an empty table gives NULL, which arrives as DBNull, so the first transfer is
        ' "S1".
        If n Is Nothing OrElse IsDBNull(n) Then Return "S1"
        ' The next number follows the largest one, so a largest of 12 gives "S13".
        Return "S" & (n + 1)
    End Function

    ''' <summary>
    ''' Both boxes get the same engineer list; checkentry keeps the two choices apart.
    ''' </summary>
    Protected Overrides Sub LoadLists()
        cboFrom.Items.Clear()
        cboTo.Items.Clear()
        For Each r As DataRow In New engineermasterclass().fetchdetailsengineerforloadgrid.Rows
            cboFrom.Items.Add(r("empname"))
            cboTo.Items.Add(r("empname"))
        Next
    End Sub

    ''' <summary>
    ''' Categories come from what the selected giving engineer holds, so choosing another engineer
    ''' reloads them.
    ''' </summary>
    Private Sub cboFrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbopurpose.SelectedIndexChanged
        cboCategory.Items.Clear()
        cboCategory.Items.AddRange(sp.LoadCategoryByEng(cboFrom.Text.Trim).ToArray)
    End Sub

    Protected Overrides Function SubCategories(ByVal cat As String) As Object()
        Return sp.LoadSubCategoryByEng(cat, cboFrom.Text.Trim).ToArray
    End Function

    Protected Overrides Function Items(ByVal cat As String, ByVal subcat As String) As Object()
        Return sd.fetchsparesByEng(cat, subcat, cboFrom.Text.Trim).ToArray
    End Function

    Protected Overrides Function BatchCommand() As SqlCommand
        Dim cmd As New SqlCommand("select batchcode from eng_stock where trn_qty-used_qty>0 and itemname=@item and category=@category and subcategory=@subcategory and engname=@engname", con.sqlcon)
        cmd.Parameters.Add("@engname", SqlDbType.VarChar, 500).Value = cboFrom.Text.Trim
        Return cmd
    End Function

    ''' <summary>
    ''' The giving engineer's balance of the batch, plus what the searched transfer took from the
    ''' same engineer.
    ''' </summary>
    Protected Overrides Function Stock(ByVal cat As String, ByVal subcat As String, ByVal item As String, ByVal batch As String) As Double
        ' The balance of this batch is looked up for the giving engineer by name.
        Dim q As Double = op.CheckNegativeStockWithCategory(cat, subcat, item, 0, batch, cboFrom.Text.Trim)
        ' The searched transfer's lines are added back only while its own giving engineer is still
        ' selected, because undo returns them to that engineer. For example, with a balance of 3
        ' and an old line of 2 for the same batch, 5 may be moved.
        If editid <> "" And cboFrom.Text.Trim = oldpurpose Then
            For Each o As DataRow In olddetails.Rows
                ' Every old line with the same category, sub-category, item and batch adds its
                ' quantity.
                If o("Category") = cat And o("subcategory") = subcat And o("item") = item And o("bcode") = batch Then q += o("qty")
            Next
        End If
        Return q
    End Function

    Protected Overrides Function checkentry() As Boolean
        ' Both engineers must be chosen, and they must differ. Only then do the base checks run:
        ' the purpose is not empty and the grid has lines.
        If cboFrom.Text.Trim = "" Or cboTo.Text.Trim = "" Then
            MsgBox("Please select an engineer", MsgBoxStyle.Information, Me.Text)
        ElseIf cboFrom.Text.Trim = cboTo.Text.Trim Then
            MsgBox("Please select another engineer to transfer", MsgBoxStyle.Information, Me.Text)
            cboTo.Focus()
        Else
            Return MyBase.checkentry()
        End If
        Return False
    End Function

    ''' <summary>
    ''' One line: the detail row, then the quantity off the giving engineer and onto the receiving
    ''' one.
    ''' </summary>
    Protected Overrides Sub savedetail(ByVal id As String, ByVal r As DataGridViewRow)
        Dim cat As String = r.Cells("colCategory").Value
        Dim subcat As String = r.Cells("colSubCategory").Value
        Dim item As String = r.Cells("colItem").Value
        Dim batch As String = r.Cells("colBatch").Value
        Dim qty As Double = r.Cells("colQty").Value
        ' The detail row stores the receiving engineer; the giving engineer is kept only in the
        ' header's purpose.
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
        ' The quantity comes off the giving engineer's eng_stock row. ToEngineer then adds it to
        ' the receiving engineer's row, or creates that row if none exists.
        tc.ReduceStock(cat, subcat, item, batch, cboFrom.Text.Trim, qty)
        ToEngineer(cat, subcat, item, batch, cboTo.Text.Trim, qty)
    End Sub

    Protected Overrides Function savemaster() As Integer
        Dim cmd As New SqlCommand("INSERT INTO StockTransferMaster2engg (id, purpose, trans_date, fina_year) VALUES (@id, @purpose, @trans_date, @fina_year)", con.dupcon)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = txtid.Text
        cmd.Parameters.Add("@purpose", SqlDbType.VarChar, 500).Value = cboFrom.Text.Trim
        cmd.Parameters.Add("@trans_date", SqlDbType.DateTime).Value = dtpdate.Value.Date
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = txtfyear.Text.Trim
        ' btnSubmit_Click saves the lines only when this count is 1.
        savemaster = cmd.ExecuteNonQuery()
        cmd.Connection.Close()
    End Function

    Protected Overrides Function fetchmaster(ByVal id As String) As DataTable
        Return fetch("select purpose,trans_date from StockTransferMaster2engg where id=@id and status=0", id)
    End Function

    ''' <summary>
    ''' The lines, with an empty rack for the grid; the receiving engineer goes to cboTo.
    ''' </summary>
    Protected Overrides Function fetchdetails(ByVal id As String) As DataTable
        ' The empty rack column gives the table the same shape as the base fetch, so
        ' btnSearch_Click can read d("rack") for the grid.
        fetchdetails = fetch("select Category, subcategory, item, bcode, '' as rack, qty, EngName from Stocktransferdetails2engg where id=@id and status=0", id)
        ' Each line overwrites cboTo, so it ends with the last line's engineer. savedetail writes
        ' every line with one cboTo value.
        For Each d As DataRow In fetchdetails.Rows
            cboTo.Text = d("EngName")
        Next
    End Function

    Private Function fetch(ByVal sql As String, ByVal id As String) As DataTable
        fetch = New DataTable
        Dim da As New SqlDataAdapter(sql, con.dupcon)
        da.SelectCommand.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        da.Fill(fetch)
        da.SelectCommand.Connection.Close()
    End Function

    ''' <summary>
    ''' Moves the searched transfer's quantities back to the giving engineer and drops its lines.
    ''' </summary>
    Protected Overrides Sub undo()
        ' This reverses savedetail: the quantity goes back to the giving engineer recorded at
        ' Search (oldpurpose) and off the engineer stored in the line.
        For Each o As DataRow In olddetails.Rows
            tc.AddStock(o("Category"), o("subcategory"), o("item"), o("bcode"), oldpurpose, o("qty"))
            tc.ReduceStock(o("Category"), o("subcategory"), o("item"), o("bcode"), o("EngName"), o("qty"))
        Next
        tc.deleteTransferdetailsByengg(editid)
        ' The header keeps its id and takes the giving engineer and date now on the form.
        tc.updatemasterByEngg(editid, cboFrom.Text.Trim, dtpdate.Value.Date)
    End Sub
End Class
