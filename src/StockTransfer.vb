Imports System.Data.SqlClient
''' <summary>
''' Spares stock transfer: a StockTransferMaster header (typ 0) with Stocktransferdetails lines,
''' whose quantities leave SPARES_STOCK. StkTransferToEngg is this form with typ 1: the purpose
''' is the engineer, who receives the quantities in eng_stock. StkTransferToOther overrides the
''' Protected Overridable members to move spares between engineers.
''' </summary>
Public Class StockTransfer
    ''' <summary>
    ''' These members are Protected so that StkTransferToOther can reuse them in its overrides.
    ''' </summary>
    Protected tc As New Transferclass
    Protected op As New operations
    Protected sp As New sparespurchaseentryclass
    Dim fc As New Finantialclass
    Protected con As New connectionclass
    Dim User As New clsUserRights
    ''' <summary>
    ''' The transfer loaded by Search: its id, purpose and lines, used by Modify.
    ''' </summary>
    Protected editid As String = ""
    ''' <summary>
    ''' editid is "" when a new transfer is being entered. Search sets it, and btnRefresh_Click
    ''' clears it together with oldpurpose and olddetails.
    ''' </summary>
    Protected oldpurpose As String = ""
    Protected olddetails As New DataTable

    ''' <summary>
    ''' Typ selects the id prefix, the type passed to insertmaster and gettransferqtyduplicate,
    ''' whether the purpose list is filled with engineers, and whether engineer stock changes on
    ''' save and undo.
    ''' </summary>
    Protected Overridable ReadOnly Property Typ() As Integer
        Get
            Return 0
        End Get
    End Property

    Private ReadOnly Property Prefix() As String
        Get
            ' "T" for typ 0 and "E" for any other typ. Only the base NewId uses it.
            Return IIf(Typ = 0, "T", "E")
        End Get
    End Property

    Private Sub StockTransfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Try
                ' The box shows the first row's two columns joined by "/".
                Dim dt As DataTable = fc.fetch_fina_year
                txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
            Catch ex As IndexOutOfRangeException
            End Try
            ' This id is only a preview; btnSubmit_Click fetches a fresh one just before saving.
            txtid.Text = NewId()
            ' Modify stays off until Search loads a transfer.
            btnModify.Enabled = False
            LoadLists()
            User.SetUserRights(master2.lblUser.Text.Trim)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Protected Overridable Function NewId() As String
        Return tc.fetch_id(Typ, Prefix)
    End Function

    ''' <summary>
    ''' The engineers (typ 1) and the categories in stock.
    ''' </summary>
    Protected Overridable Sub LoadLists()
        cbopurpose.Items.Clear()
        ' For typ 0 the purpose list stays empty, so any text may be typed as the purpose.
        If Typ = 1 Then
            lblpurpose.Text = "Engineer"
            For Each r As DataRow In New engineermasterclass().fetchdetailsengineerforloadgrid.Rows
                cbopurpose.Items.Add(r("empname"))
            Next
        End If
        cboCategory.Items.Clear()
        cboCategory.Items.AddRange(sp.LoadCategory.ToArray)
    End Sub

    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        cboSubCategory.Items.Clear()
        ' The lists cascade category, then sub-category, then item, then batch. Each step goes
        ' through an Overridable member so that a subclass can change the source.
        cboSubCategory.Items.AddRange(SubCategories(cboCategory.Text.Trim))
    End Sub

    Protected Overridable Function SubCategories(ByVal cat As String) As Object()
        Return sp.LoadSubCategory(cat).ToArray
    End Function

    Private Sub cboSubCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubCategory.SelectedIndexChanged
        cboItem.Items.Clear()
        cboItem.Items.AddRange(Items(cboCategory.Text.Trim, cboSubCategory.Text.Trim))
    End Sub

    Protected Overridable Function Items(ByVal cat As String, ByVal subcat As String) As Object()
        Return sp.LoadProductSubCat_Wise(cat, subcat).ToArray
    End Function

    Protected Overridable Function BatchCommand() As SqlCommand
        ' The command is returned without @item, @category and @subcategory;
        ' cboItem_SelectedIndexChanged adds them. A subclass adds only its own extra parameters.
        Return New SqlCommand("select batchcode from spares_stock where itemname=@item and status=0 and quantity>0 and category=@category and subcategory=@subcategory", con.sqlcon)
    End Function

    Private Sub cboItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItem.SelectedIndexChanged
        cboBatch.Items.Clear()
        Dim cmd As SqlCommand = BatchCommand()
        cmd.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = cboItem.Text.Trim
        cmd.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = cboCategory.Text.Trim
        cmd.Parameters.Add("@subcategory", SqlDbType.VarChar, 500).Value = cboSubCategory.Text.Trim
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            cboBatch.Items.Add(dr(0))
        End While
        dr.Close()
        ' The reader is closed before the connection.
        cmd.Connection.Close()
    End Sub

    Private Sub cboBatch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBatch.TextChanged
        ' Recalculated on every change to the batch text, including typing, and after each Add.
        txtavailable.Text = available(cboCategory.Text.Trim, cboSubCategory.Text.Trim, cboItem.Text.Trim, cboBatch.Text.Trim)
    End Sub

    ''' <summary>
    ''' Stock of the batch, plus what the searched transfer took of it.
    ''' </summary>
    Protected Overridable Function Stock(ByVal cat As String, ByVal subcat As String, ByVal item As String, ByVal batch As String) As Double
        Dim q As Double = op.fetchquantity(cat, subcat, item, batch)
        ' While a searched transfer is being modified, what it took of this batch under this Typ
        ' is counted as available again.
        If editid <> "" Then q += op.gettransferqtyduplicate(cat, subcat, item, batch, editid, Typ)
        Return q
    End Function

    ''' <summary>
    ''' Stock less what the grid already takes.
    ''' </summary>
    Private Function available(ByVal cat As String, ByVal subcat As String, ByVal item As String, ByVal batch As String) As Double
        Dim q As Double = Stock(cat, subcat, item, batch)
        For Each r As DataGridViewRow In dgv.Rows
            ' Every grid row for the same category, sub-category, item and batch is subtracted.
            ' For example, a stock of 10 with grid lines of 4 and 3 leaves 3. Lines loaded by
            ' Search are subtracted here and added back by Stock, so they cancel out.
            If r.Cells("colCategory").Value = cat And r.Cells("colSubCategory").Value = subcat And r.Cells("colItem").Value = item And r.Cells("colBatch").Value = batch Then q -= r.Cells("colQty").Value
        Next
        Return q
    End Function

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If cboItem.Text.Trim = "" Then
            MsgBox("Please select an item", MsgBoxStyle.Information, "Select Item")
            cboItem.Focus()
        ElseIf cboBatch.Text.Trim = "" Then
            MsgBox("Please select batchcode", MsgBoxStyle.Information, "Select Item")
            cboBatch.Focus()
        ElseIf Not IsNumeric(txtQty.Text.Trim) OrElse Val(txtQty.Text) <= 0 Then
            MsgBox("Please enter quantity", MsgBoxStyle.Information, "Quantity")
            txtQty.Focus()
        ElseIf Val(txtQty.Text) > available(cboCategory.Text.Trim, cboSubCategory.Text.Trim, cboItem.Text.Trim, cboBatch.Text.Trim) Then
            MsgBox("Quantity more than stock")
            txtQty.Focus()
        Else
            dgv.Rows.Add(cboCategory.Text.Trim, cboSubCategory.Text.Trim, cboItem.Text.Trim, cboBatch.Text.Trim, txtrack.Text.Trim, Val(txtQty.Text))
            txtQty.Clear()
            ' Refreshes txtavailable so that it now counts the new line.
            cboBatch_TextChanged(sender, e)
        End If
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        ' Only clicks in the btnRemove column remove a row; e.RowIndex is -1 for the header.
        If e.RowIndex >= 0 AndAlso dgv.Columns(e.ColumnIndex).Name = "btnRemove" Then dgv.Rows.RemoveAt(e.RowIndex)
    End Sub

    Protected Overridable Function checkentry() As Boolean
        If cbopurpose.Text.Trim = "" Then
            MsgBox(IIf(Typ = 0, "Please enter the purpose", "Please select an engineer"), MsgBoxStyle.Information, Me.Text)
            cbopurpose.Focus()
        ElseIf dgv.Rows.Count = 0 Then
            MsgBox("Please add the items", MsgBoxStyle.Information, Me.Text)
            cboItem.Focus()
        Else
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' One line: the detail row, the spares stock it leaves and, for typ 1, the engineer's stock
    ''' it joins.
    ''' </summary>
    Protected Overridable Sub savedetail(ByVal id As String, ByVal r As DataGridViewRow)
        Dim cat As String = r.Cells("colCategory").Value
        Dim subcat As String = r.Cells("colSubCategory").Value
        Dim item As String = r.Cells("colItem").Value
        Dim batch As String = r.Cells("colBatch").Value
        Dim qty As Double = r.Cells("colQty").Value
        ' The rack is taken from the grid row, where Add put txtrack's text.
        tc.insertdetails(id, "", item, batch, r.Cells("colRack").Value, dtpdate.Value.Date, qty, txtfyear.Text.Trim, cat, subcat)
        op.reducestock(cat, subcat, item, qty, batch)
        ' For typ 1 the quantity also joins the engineer named in the purpose box.
        If Typ = 1 Then ToEngineer(cat, subcat, item, batch, cbopurpose.Text.Trim, qty)
    End Sub

    ''' <summary>
    ''' Adds to the engineer's existing eng_stock row for this batch, or inserts one; both forms use
    ''' it.
    ''' </summary>
    Protected Sub ToEngineer(ByVal cat As String, ByVal subcat As String, ByVal item As String, ByVal batch As String, ByVal eng As String, ByVal qty As Double)
        If tc.StockAlreadyExist(cat, subcat, item, batch, eng) Then
            tc.AddStock(cat, subcat, item, batch, eng, qty)
        Else
            tc.InsertStock(cat, subcat, item, batch, eng, qty)
        End If
    End Sub

    Protected Overridable Function savemaster() As Integer
        Return tc.insertmaster(txtid.Text, cbopurpose.Text.Trim, dtpdate.Value.Date, txtfyear.Text.Trim, Typ)
    End Function

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' The add right is checked first, then the entry.
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Not checkentry() Then Exit Sub
        Try
            ' The id is fetched again just before saving, so the id previewed at load is not kept
            ' if another transfer took it meanwhile.
            txtid.Text = NewId()
            ' The lines are saved only if the header insert reports exactly one row.
            If savemaster() = 1 Then
                For Each r As DataGridViewRow In dgv.Rows
                    savedetail(txtid.Text, r)
                Next
                MsgBox("Stock transferred successfully", MsgBoxStyle.Information, Me.Text)
                ' Clears the form and reloads it with a new id.
                btnRefresh_Click(sender, e)
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Protected Overridable Function fetchmaster(ByVal id As String) As DataTable
        Return tc.fetch_detals_master(id)
    End Function

    Protected Overridable Function fetchdetails(ByVal id As String) As DataTable
        Return tc.fetch_detals(id)
    End Function

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim m As DataTable = fetchmaster(txtsearch.Text.Trim)
        ' When nothing is found, the edit state stays as it was.
        If m.Rows.Count = 0 Then
            MsgBox("No such transfer", MsgBoxStyle.Information, Me.Text)
            txtsearch.Focus()
            Exit Sub
        End If
        ' The searched transfer is kept in editid, oldpurpose and olddetails before the grid is
        ' filled, because Stock and undo both read them.
        editid = txtsearch.Text.Trim
        oldpurpose = m.Rows(0)("purpose")
        olddetails = fetchdetails(editid)
        txtid.Text = editid
        cbopurpose.Text = oldpurpose
        dtpdate.Value = m.Rows(0)("trans_date")
        dgv.Rows.Clear()
        For Each d As DataRow In olddetails.Rows
            dgv.Rows.Add(d("Category"), d("subcategory"), d("item"), d("bcode"), d("rack"), d("qty"))
        Next
        ' A loaded transfer can only be modified, not submitted again as a new one.
        btnSubmit.Enabled = False
        btnModify.Enabled = True
    End Sub

    ''' <summary>
    ''' Gives the searched transfer's quantities back (to SPARES_STOCK, and off the engineer for
    ''' typ 1) and drops its lines; the header takes the form's purpose and date.
    ''' </summary>
    Protected Overridable Sub undo()
        For Each o As DataRow In olddetails.Rows
            ' This reverses savedetail for each old line: the quantity returns to spares stock
            ' and, for typ 1, comes off the engineer recorded at Search.
            op.updatestock(o("item"), o("qty"), o("bcode"), o("Category"), o("subcategory"))
            If Typ = 1 Then tc.ReduceStock(o("Category"), o("subcategory"), o("item"), o("bcode"), oldpurpose, o("qty"))
        Next
        tc.deleteTransferdetails(editid)
        ' The header is updated in place, so the id stays and no new master row is inserted.
        tc.updatemaster(editid, cbopurpose.Text.Trim, dtpdate.Value.Date)
    End Sub

    ''' <summary>
    ''' Undoes the searched transfer, then saves the grid again under the same id.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If User.Right_To_Mod_Trn = False Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Not checkentry() Then Exit Sub
        Try
            ' The old lines are undone first, then the grid is saved under the same id as new
            ' lines.
            undo()
            For Each r As DataGridViewRow In dgv.Rows
                savedetail(editid, r)
            Next
            MsgBox("Transfer modified successfully", MsgBoxStyle.Information, Me.Text)
            btnRefresh_Click(sender, e)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        editid = ""
        oldpurpose = ""
        olddetails = New DataTable
        dgv.Rows.Clear()
        ' Me.Controls holds only controls placed directly on the form, so boxes inside containers
        ' keep their text.
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then c.Text = ""
        Next
        btnSubmit.Enabled = True
        ' Reloads the financial year, a new id, the lists and the user's rights.
        StockTransfer_Load(sender, e)
    End Sub
End Class
