Imports System.Data.SqlClient
''' <summary>
''' Product master for manufacturing: a finished machine (MANUFACTURINGPRODUCTMASTER, make and
''' model from the machine master) and the spares one unit is made of (ROWMATERIALDETAILS).
''' </summary>
Public Class ManufacturingMaster
    ''' <summary>
    ''' Supplies the make and model lists, the capacity of a make and model, and the machine code
    ''' that checkentry and saveproduct look up.
    ''' </summary>
    Dim mac As New machinepurchaseentryclass
    Dim sp As New sparespurchaseentryclass
    Dim op As New operations
    Dim con As New connectionclass
    ''' <summary>
    ''' con1 and trans are set up again by each saveproduct call. con1 is a connection built from
    ''' con.dupconstr, and trans holds the header and item writes together, apart from con.sqlcon,
    ''' which the reads use.
    ''' </summary>
    Dim con1 As SqlConnection
    Dim trans As SqlTransaction
    Dim User As New clsUserRights
    ''' <summary>
    ''' Product code of the row picked with Select; Modify and Remove act on it until Refresh.
    ''' </summary>
    Dim selectedcode As String = ""

    ''' <summary>
    ''' bntclear_Click also runs this after every save or remove, so it must leave the form ready
    ''' for a new entry: a fresh product code, reloaded make and category lists, and a redrawn grid
    ''' of live products. A SqlException on any of these reads closes the form and shows the login
    ''' form.
    ''' </summary>
    Private Sub ManufacturingMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtproductcode.Text = newproductcode()
            cbomake.Items.Clear()
            cbomake.Items.AddRange(mac.Autocompletecompany.ToArray)
            cboCategory.Items.Clear()
            cboCategory.Items.AddRange(sp.LoadCategory.ToArray)
            loadgrid()
            ' Loads the rights of the user named on master1; the Add, Modify and Delete handlers
            ' read them.
            User.SetUserRights(master1.lblUser.Text.Trim)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' The code is "P" followed by one more than the largest slno in MANUFACTURINGPRODUCTMASTER.
    ''' With no rows, max returns NULL and the code is "P1"; a largest slno of 7 gives "P8". Removed
    ''' products still count, since the query has no status filter.
    ''' </summary>
    Private Function newproductcode() As String
        Dim cmd As New SqlCommand("select max(slno) from MANUFACTURINGPRODUCTMASTER", con.sqlcon)
        Dim n As Object = cmd.ExecuteScalar
        cmd.Connection.Close()
        If n Is Nothing OrElse IsDBNull(n) Then Return "P1"
        Return "P" & (n + 1)
    End Function

    Sub loadgrid()
        Dim dt As New DataTable
        ' Only live products (status=0) are listed; Remove sets status=1, which hides a product
        ' here.
        Dim da As New SqlDataAdapter("select productcode,machinecode,make,model,capacity from MANUFACTURINGPRODUCTMASTER where status=0", con.sqlcon)
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        dgv.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            dgv.Rows.Add()
            For j As Integer = 0 To dt.Columns.Count - 1
                ' Grid cell j+1 takes query column j. Cell 0 is left out, and cells 1 to 5 receive
                ' product code, machine code, make, model and capacity in that order.
                ' dgv_CellContentClick reads colproductcode, colmake, colmodel and colcapacity
                ' back, so the grid columns must keep this order.
                dgv.Rows(i).Cells(j + 1).Value = dt.Rows(i).Item(j)
            Next
        Next
    End Sub

    Private Sub cbomake_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbomake.SelectedIndexChanged
        ' Clearing first keeps the models of a previously chosen make out of the list.
        cbomodel.Items.Clear()
        cbomodel.Items.AddRange(mac.Autocompletemodel(cbomake.Text.Trim).ToArray)
    End Sub

    Private Sub cbomodel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbomodel.SelectedIndexChanged
        ' The lookup runs on con.sqlcon with no transaction; the capacity shown here is the value
        ' saveproduct writes.
        txtcapacity.Text = mac.fetchcapacity(cbomake.Text.Trim, cbomodel.Text.Trim, con.sqlcon, Nothing)
    End Sub

    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        cboSubCategory.Items.Clear()
        cboSubCategory.Items.AddRange(sp.LoadSubCategory(cboCategory.Text.Trim).ToArray)
    End Sub

    Private Sub cboSubCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubCategory.SelectedIndexChanged
        cboItem.Items.Clear()
        cboItem.Items.AddRange(sp.LoadProductSubCat_Wise(cboCategory.Text.Trim, cboSubCategory.Text.Trim).ToArray)
    End Sub

    Private Sub cboItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItem.TextChanged
        ' This handles TextChanged rather than a selection, so typing an item name also refreshes
        ' the code. Clearing cboItem after an add runs it again.
        txtitemcode.Text = op.Fetch_ItemCode(cboCategory.Text.Trim, cboSubCategory.Text.Trim, cboItem.Text.Trim)
    End Sub

    Private Sub btnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItem.Click
        If txtitemcode.Text.Trim = "" Then
            MsgBox("Please select an item", MsgBoxStyle.Information, "Select Item")
            cboItem.Focus()
            Exit Sub
        End If
        ' IsNumeric rejects text such as "abc", and Val rejects zero and negatives; "2.5" passes
        ' and is stored as 2.5.
        If Not IsNumeric(txtQty.Text.Trim) OrElse Val(txtQty.Text) <= 0 Then
            MsgBox("Please enter quantity", MsgBoxStyle.Information, "Quantity")
            txtQty.Focus()
            Exit Sub
        End If
        ' An item may appear once per product. The match is on the item code, so choosing the same
        ' item again is refused even with a different quantity.
        For Each r As DataGridViewRow In dgvItems.Rows
            If r.Cells("colItemcode").Value = txtitemcode.Text Then
                MsgBox("Item already entered !", MsgBoxStyle.Exclamation, "Product Master")
                Exit Sub
            End If
        Next
        ' Values go in grid column order: category, subcategory, item, item code, quantity.
        ' saveproduct reads them back by the colCategory, colSubCategory, colItem, colItemcode and
        ' colQty names, and dgv_CellContentClick refills rows in the same order.
        dgvItems.Rows.Add(cboCategory.Text.Trim, cboSubCategory.Text.Trim, cboItem.Text.Trim, txtitemcode.Text, Val(txtQty.Text))
        cboItem.Text = ""
        txtQty.Clear()
        cboItem.Focus()
    End Sub

    Private Sub dgvItems_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItems.CellContentClick
        ' RowIndex is -1 for the header row, so header clicks are ignored.
        If e.RowIndex >= 0 AndAlso dgvItems.Columns(e.ColumnIndex).Name = "btnRemove" Then dgvItems.Rows.RemoveAt(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Make and model must be in the machine master, and stand once among live products.
    ''' </summary>
    Private Function checkentry(ByVal productcode As String) As Boolean
        ' getcode returns Nothing when the make and model are not in the machine master.
        If mac.getcode(cbomake.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, Nothing, Nothing) Is Nothing Then
            MsgBox("The Machine does not exist!,Please try another model", MsgBoxStyle.Information, "Invalid")
            cbomake.Focus()
            Return False
        End If
        If dgvItems.Rows.Count = 0 Then
            MsgBox("Please add the items", MsgBoxStyle.Information, "Product Master")
            cboItem.Focus()
            Return False
        End If
        ' The product's own code is excluded so Modify can keep a product's make and model, and
        ' removed products (status=1) do not block reuse. For example, if P3 is live as make A,
        ' model X, adding another A, X counts 1 and is refused, while modifying P3 counts 0.
        Dim cmd As New SqlCommand("select count(*) from MANUFACTURINGPRODUCTMASTER where make=@make and model=@model and productcode<>@productcode and status=0", con.sqlcon)
        cmd.Parameters.Add("@make", SqlDbType.VarChar, 550).Value = cbomake.Text.Trim.ToUpper
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 550).Value = cbomodel.Text.Trim.ToUpper
        cmd.Parameters.Add("@productcode", SqlDbType.VarChar, 50).Value = productcode
        Dim n As Integer = cmd.ExecuteScalar
        cmd.Connection.Close()
        If n > 0 Then
            MsgBox("Product already entered !", MsgBoxStyle.Exclamation, "Product Master")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Writes the header (insert, or update for Modify) and the item rows in one transaction.
    ''' </summary>
    Private Function saveproduct(ByVal productcode As String, ByVal modify As Boolean) As Boolean
        ' Make and model are stored in upper case, matching the upper-cased values checkentry
        ' compares against.
        Dim make As String = cbomake.Text.Trim.ToUpper
        Dim model As String = cbomodel.Text.Trim.ToUpper
        ' Looked up on the shared connection before con1's transaction begins, then written to the
        ' header and to each item row.
        Dim machinecode As String = mac.getcode(make, model, Nothing, Nothing)
        con1 = New SqlConnection(con.dupconstr)
        con1.Open()
        trans = con1.BeginTransaction
        Try
            Dim cmd As SqlCommand
            If modify Then
                ' Only a live header row is updated. If none matches, the header stays unchanged,
                ' but the item rows below are still rewritten.
                cmd = New SqlCommand("update MANUFACTURINGPRODUCTMASTER set Machinecode=@Machinecode, make=@make, model=@model, capacity=@capacity where productcode=@productcode and status=0", con1, trans)
            Else
                cmd = New SqlCommand("insert into MANUFACTURINGPRODUCTMASTER (Machinecode, make, model, capacity, productcode) values (@Machinecode, @make, @model, @capacity, @productcode)", con1, trans)
            End If
            cmd.Parameters.Add("@Machinecode", SqlDbType.VarChar, 50).Value = machinecode
            cmd.Parameters.Add("@make", SqlDbType.VarChar, 550).Value = make
            cmd.Parameters.Add("@model", SqlDbType.VarChar, 550).Value = model
            cmd.Parameters.Add("@capacity", SqlDbType.VarChar, 550).Value = txtcapacity.Text.Trim
            cmd.Parameters.Add("@productcode", SqlDbType.VarChar, 50).Value = productcode
            cmd.ExecuteNonQuery()
            ' Items are replaced wholesale. Every existing row for the code is deleted, whatever
            ' its status, then one row is inserted per grid row, so the table ends up matching the
            ' grid.
            cmd = New SqlCommand("delete from ROWMATERIALDETAILS where Productcode=@productcode", con1, trans)
            cmd.Parameters.Add("@productcode", SqlDbType.VarChar, 50).Value = productcode
            cmd.ExecuteNonQuery()
            For Each r As DataGridViewRow In dgvItems.Rows
                cmd = New SqlCommand("insert into ROWMATERIALDETAILS (Productcode, Sparesname, Itemcode, Qty, Machinecode, CATEGORY, SUBCATEGORY) values (@Productcode, @Sparesname, @Itemcode, @Qty, @Machinecode, @CATEGORY, @SUBCATEGORY)", con1, trans)
                cmd.Parameters.Add("@Productcode", SqlDbType.VarChar, 50).Value = productcode
                cmd.Parameters.Add("@Sparesname", SqlDbType.VarChar, 1050).Value = r.Cells("colItem").Value
                cmd.Parameters.Add("@Itemcode", SqlDbType.VarChar, 250).Value = r.Cells("colItemcode").Value
                cmd.Parameters.Add("@Qty", SqlDbType.Float).Value = r.Cells("colQty").Value
                cmd.Parameters.Add("@Machinecode", SqlDbType.VarChar, 50).Value = machinecode
                cmd.Parameters.Add("@CATEGORY", SqlDbType.VarChar, 500).Value = r.Cells("colCategory").Value
                cmd.Parameters.Add("@SUBCATEGORY", SqlDbType.VarChar, 500).Value = r.Cells("colSubCategory").Value
                cmd.ExecuteNonQuery()
            Next
            ' Commit happens only after the header and every item row succeed. Any exception
            ' undoes all of them and returns False, which leaves the form filled for another try.
            trans.Commit()
            con1.Close()
            Return True
        Catch ex As Exception
            trans.Rollback()
            con1.Close()
            MsgBox("failed")
            Return False
        End Try
    End Function

    Private Sub bntAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntAdd.Click
        If Not User.Right_To_Add_Mst Then
            MsgBox("You Have No Right To Add Master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Regenerated right before saving, so the code reflects the table at save time rather than
        ' at load.
        txtproductcode.Text = newproductcode()
        ' AndAlso keeps saveproduct from running when checkentry fails, and the form is cleared
        ' only after a successful save.
        If checkentry(txtproductcode.Text) AndAlso saveproduct(txtproductcode.Text, False) Then
            MsgBox("Data added successfully", MsgBoxStyle.Information, "Product Master")
            bntclear_Click(sender, e)
        End If
    End Sub

    Private Sub bntModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntModify.Click
        If Not User.Right_To_Mod_Mst Then
            MsgBox("You Have No Right To Modify Master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If selectedcode = "" Then
            MsgBox("Please select a product", MsgBoxStyle.Information, "Invalid")
            Exit Sub
        End If
        ' This acts on selectedcode from the last Select, not on the text box, so editing the code
        ' box does not change which product is saved.
        If checkentry(selectedcode) AndAlso saveproduct(selectedcode, True) Then
            MsgBox("Data modified successfully", MsgBoxStyle.Information, "Modified")
            bntclear_Click(sender, e)
        End If
    End Sub

    Private Sub bntDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntDelete.Click
        If Not User.Right_To_Del_Mst Then
            MsgBox("You Have No Right To Delete Master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If selectedcode = "" Then
            MsgBox("Please select a product", MsgBoxStyle.Information, "Invalid")
            Exit Sub
        End If
        If MsgBox("Are you sure want to remove the product", MsgBoxStyle.YesNo, "Remove Product") = MsgBoxResult.Yes Then
            ' Removal is a soft delete: both tables get status=1 for the code, each in its own
            ' statement on con.sqlcon with no shared transaction. The table names come only from
            ' this fixed array.
            For Each t As String In New String() {"MANUFACTURINGPRODUCTMASTER", "ROWMATERIALDETAILS"}
                Dim cmd As New SqlCommand("update " & t & " set status=1 where productcode=@productcode", con.sqlcon)
                cmd.Parameters.Add("@productcode", SqlDbType.VarChar, 50).Value = selectedcode
                cmd.ExecuteNonQuery()
                cmd.Connection.Close()
            Next
            MsgBox("Data deleted successfully", MsgBoxStyle.Information, "Deleted")
            bntclear_Click(sender, e)
        End If
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        ' Only clicks on the btnselect column of a data row load a product.
        If e.RowIndex < 0 OrElse dgv.Columns(e.ColumnIndex).Name <> "btnselect" Then Exit Sub
        Dim r As DataGridViewRow = dgv.Rows(e.RowIndex)
        selectedcode = r.Cells("colproductcode").Value
        txtproductcode.Text = selectedcode
        ' Make is set before model so that, when the make matches a list entry, its models load
        ' before the model text is placed. The grid's capacity is set last, so it is the value
        ' left showing.
        cbomake.Text = r.Cells("colmake").Value
        cbomodel.Text = r.Cells("colmodel").Value
        ' A product saved without a capacity gives DBNull here, which is shown as empty text.
        txtcapacity.Text = IIf(IsDBNull(r.Cells("colcapacity").Value), "", r.Cells("colcapacity").Value)
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select CATEGORY, SUBCATEGORY, Sparesname, Itemcode, Qty from ROWMATERIALDETAILS where Productcode=@productcode and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@productcode", SqlDbType.VarChar, 50).Value = selectedcode
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        dgvItems.Rows.Clear()
        For Each d As DataRow In dt.Rows
            ' ItemArray holds category, subcategory, spare name, item code and quantity, the same
            ' order btnAddItem uses.
            dgvItems.Rows.Add(d.ItemArray)
        Next
    End Sub

    Private Sub bntclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntclear.Click
        ' Clearing selectedcode makes Modify and Remove refuse until another product is selected.
        selectedcode = ""
        dgvItems.Rows.Clear()
        ' Only controls placed directly on the form are walked; text boxes or combo boxes inside a
        ' container keep their text.
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then c.Text = ""
        Next
        ' Reloading gives a new product code and redraws the product list.
        ManufacturingMaster_Load(sender, e)
    End Sub
End Class
