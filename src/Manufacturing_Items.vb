Imports System.Data.SqlClient
''' <summary>
''' Production entry: a batch (MANUFACTURINGMASTER, id Mid) of a product from the product master,
''' and the spares it uses (MANUFACTURIGDETAILS: the product's items times the quantity, each from
''' a chosen batch). The spares leave SPARES_STOCK here; Manufacturing_ItemsOld, used when
''' manufacturing is engineer wise, takes them from the engineer's stock instead.
''' </summary>
Public Class Manufacturing_Items
    Dim mac As New machinepurchaseentryclass
    Dim op As New operations
    ''' <summary>
    ''' ss gives the purchase price of a batch, which is written into each detail row. tc is called
    ''' per line after an engineer-wise save.
    ''' </summary>
    Dim ss As New sparessalesentryclass
    Dim tc As New Transferclass
    Dim con As New connectionclass
    ''' <summary>
    ''' Built from con.dupconstr in btnSave_Click for the transaction that writes the batch header
    ''' and its lines.
    ''' </summary>
    Dim con1 As SqlConnection
    Dim trans As SqlTransaction
    Dim User As New clsUserRights
    ''' <summary>
    ''' The product found by Get Items.
    ''' </summary>
    Dim productcode, machinecode, capacity As String

    ''' <summary>
    ''' False here, and Manufacturing_ItemsOld overrides it with True. It decides whether the
    ''' engineer controls show, which stock query available and batches use, whether btnLoad_Click
    ''' requires an engineer, the EngName written, and which stock is reduced after saving.
    ''' </summary>
    Protected Overridable ReadOnly Property EngineerWise() As Boolean
        Get
            Return False
        End Get
    End Property

    Private Sub Manufacturing_Items_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The batch id is "MF" followed by one more than the largest slno in
            ' MANUFACTURINGMASTER, or "MF1" when the table is empty. It is computed again in
            ' btnSave_Click just before the insert.
            txtMid.Text = newmid()
            cbomake.Items.Clear()
            cbomake.Items.AddRange(mac.Autocompletecompany.ToArray)
            lblEngineer.Visible = EngineerWise
            cboEngineer.Visible = EngineerWise
            cboEngineer.Items.Clear()
            If EngineerWise Then
                ' The engineer list is filled only in engineer-wise mode; otherwise it stays empty
                ' and hidden.
                For Each r As DataRow In New engineermasterclass().fetchdetailsengineerforloadgrid.Rows
                    cboEngineer.Items.Add(r("empname"))
                Next
            End If
            User.SetUserRights(master1.lblUser.Text.Trim)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Function newmid() As String
        Dim cmd As New SqlCommand("select max(slno) from MANUFACTURINGMASTER", con.sqlcon)
        Dim n As Object = cmd.ExecuteScalar
        cmd.Connection.Close()
        If n Is Nothing OrElse IsDBNull(n) Then Return "MF1"
        Return "MF" & (n + 1)
    End Function

    Private Sub cbomake_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbomake.SelectedIndexChanged
        cbomodel.Items.Clear()
        cbomodel.Items.AddRange(mac.Autocompletemodel(cbomake.Text.Trim).ToArray)
    End Sub

    ''' <summary>
    ''' Stock of a batch: in SPARES_STOCK, or the engineer's balance in eng_stock.
    ''' </summary>
    Private Function available(ByVal r As DataGridViewRow) As Double
        ' A batch value of Nothing becomes "" through & "", so a row with no batch chosen is still
        ' looked up.
        If EngineerWise Then
            Return op.CheckNegativeStockWithCategory(r.Cells("colCategory").Value, r.Cells("colSubCategory").Value, r.Cells("colItem").Value, 0, r.Cells("colBatch").Value & "", cboEngineer.Text.Trim)
        End If
        Return op.fetchquantity(r.Cells("colCategory").Value, r.Cells("colSubCategory").Value, r.Cells("colItem").Value, r.Cells("colBatch").Value & "")
    End Function

    Private Function batches(ByVal cat As String, ByVal subcat As String, ByVal item As String) As ArrayList
        Dim list As New ArrayList
        Dim cmd As SqlCommand
        ' Engineer-wise, a batch qualifies when the chosen engineer has an unused balance (trn_qty
        ' - used_qty above 0). Otherwise it needs a live spares_stock row with quantity above 0.
        ' There is no ORDER BY, so the list comes back in whatever order the server returns.
        If EngineerWise Then
            cmd = New SqlCommand("select batchcode from eng_stock where trn_qty-used_qty>0 and itemname=@item and category=@category and subcategory=@subcategory and engname=@engname", con.sqlcon)
            cmd.Parameters.Add("@engname", SqlDbType.VarChar, 550).Value = cboEngineer.Text.Trim
        Else
            cmd = New SqlCommand("select batchcode from spares_stock where itemname=@item and status=0 and quantity>0 and category=@category and subcategory=@subcategory", con.sqlcon)
        End If
        cmd.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = item
        cmd.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = cat
        cmd.Parameters.Add("@subcategory", SqlDbType.VarChar, 500).Value = subcat
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            list.Add(dr(0))
        End While
        dr.Close()
        cmd.Connection.Close()
        Return list
    End Function

    ''' <summary>
    ''' Fills the grid with the product's items times the quantity; each line starts on the first
    ''' batch that covers it.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        ' The engineer must be chosen first, since both the batch lists and the available stock
        ' depend on it.
        If EngineerWise And cboEngineer.Text.Trim = "" Then
            MsgBox("Please select an engineer", MsgBoxStyle.Information, "Production Entry")
            cboEngineer.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtQty.Text.Trim) OrElse Val(txtQty.Text) <= 0 Then
            MsgBox("Please enter valid Qty ", MsgBoxStyle.Information, "Qty")
            txtQty.Focus()
            Exit Sub
        End If
        Dim p As New DataTable
        ' The product is matched on make and model as typed, and only live products are found. If
        ' several rows match, the first is used.
        Dim da As New SqlDataAdapter("select productcode, machinecode, capacity from MANUFACTURINGPRODUCTMASTER where make=@make and model=@model and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@make", SqlDbType.VarChar, 550).Value = cbomake.Text.Trim
        da.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 550).Value = cbomodel.Text.Trim
        da.Fill(p)
        If p.Rows.Count = 0 Then
            da.SelectCommand.Connection.Close()
            MsgBox("Please enter the product in Product Master", MsgBoxStyle.Information, "Production Entry")
            cbomake.Focus()
            Exit Sub
        End If
        productcode = p.Rows(0)("productcode")
        machinecode = p.Rows(0)("machinecode") & ""
        capacity = p.Rows(0)("capacity") & ""
        Dim items As New DataTable
        ' The adapter is reused: its text changes to the item query and @productcode is added,
        ' while @make and @model stay attached but unused.
        da.SelectCommand.CommandText = "select CATEGORY, SUBCATEGORY, Sparesname, Itemcode, Qty from ROWMATERIALDETAILS where Productcode=@productcode and status=0"
        da.SelectCommand.Parameters.Add("@productcode", SqlDbType.VarChar, 50).Value = productcode
        da.Fill(items)
        da.SelectCommand.Connection.Close()
        dgv.Rows.Clear()
        For Each d As DataRow In items.Rows
            ' Each line needs the per-unit quantity times the production quantity; 2 per unit with
            ' a quantity of 5 needs 10.
            Dim i As Integer = dgv.Rows.Add(d(0), d(1), d(2), d(3), d(4) * Val(txtQty.Text))
            Dim r As DataGridViewRow = dgv.Rows(i)
            Dim cell As DataGridViewComboBoxCell = r.Cells("colBatch")
            cell.Items.AddRange(batches(d(0), d(1), d(2)).ToArray)
            ' Batches are tried in list order, and the first whose stock covers the line is kept.
            ' For a need of 10, with B1 holding 6 and B2 holding 12, the line ends on B2. If none
            ' covers it, the cell stays on the last batch and btnSave_Click refuses the save. With
            ' no batches at all, the cell stays empty.
            For Each b As Object In cell.Items
                cell.Value = b
                If available(r) >= r.Cells("colQty").Value Then Exit For
            Next
            ' Shows the stock of the batch finally chosen.
            r.Cells("colAvailable").Value = available(r)
        Next
    End Sub

    Private Sub dgv_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellValueChanged
        ' Keeps the available column in step when the user picks a different batch.
        If e.RowIndex >= 0 AndAlso dgv.Columns(e.ColumnIndex).Name = "colBatch" Then
            dgv.Rows(e.RowIndex).Cells("colAvailable").Value = available(dgv.Rows(e.RowIndex))
        End If
    End Sub

    Private Sub dgv_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.CurrentCellDirtyStateChanged
        ' Commits a combo box choice at once, so CellValueChanged fires on selection rather than
        ' when the cell is left.
        If dgv.IsCurrentCellDirty Then dgv.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>
    ''' Saves the batch and its lines in one transaction, then takes the spares out of stock.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If dgv.Rows.Count = 0 Then
            MsgBox("Please get the items of the product", MsgBoxStyle.Information, "Production Entry")
            btnLoad.Focus()
            Exit Sub
        End If
        ' Stock is read again for every row at save time, so a batch drained since Get Items is
        ' caught here.
        For Each r As DataGridViewRow In dgv.Rows
            If r.Cells("colBatch").Value & "" = "" Then
                MsgBox("Please select batchcode", MsgBoxStyle.Information, "Select Item")
                Exit Sub
            End If
            If r.Cells("colQty").Value > available(r) Then
                MsgBox("Quantity more than stock (" & r.Cells("colItem").Value & ")")
                Exit Sub
            End If
        Next
        ' Regenerated at save time, so the id follows the table's current largest slno.
        txtMid.Text = newmid()
        ' Batches saved outside engineer-wise mode get an empty EngName.
        Dim eng As String = IIf(EngineerWise, cboEngineer.Text.Trim, "")
        con1 = New SqlConnection(con.dupconstr)
        con1.Open()
        trans = con1.BeginTransaction
        Try
            Dim cmd As New SqlCommand("insert into MANUFACTURINGMASTER (Mid, mdate, machinecode, productcode, machinename, model, Capacity, Qty, EngName) values (@Mid, @mdate, @machinecode, @productcode, @machinename, @model, @Capacity, @Qty, @EngName)", con1, trans)
            cmd.Parameters.Add("@Mid", SqlDbType.VarChar, 150).Value = txtMid.Text
            cmd.Parameters.Add("@mdate", SqlDbType.DateTime).Value = dtpdate.Value.Date
            cmd.Parameters.Add("@machinecode", SqlDbType.VarChar, 250).Value = machinecode
            cmd.Parameters.Add("@productcode", SqlDbType.VarChar, 250).Value = productcode
            cmd.Parameters.Add("@machinename", SqlDbType.VarChar, 550).Value = cbomake.Text.Trim.ToUpper
            cmd.Parameters.Add("@model", SqlDbType.VarChar, 750).Value = cbomodel.Text.Trim.ToUpper
            cmd.Parameters.Add("@Capacity", SqlDbType.VarChar, 550).Value = capacity
            cmd.Parameters.Add("@Qty", SqlDbType.Float).Value = Val(txtQty.Text)
            cmd.Parameters.Add("@EngName", SqlDbType.VarChar, 50).Value = eng
            cmd.ExecuteNonQuery()
            For Each r As DataGridViewRow In dgv.Rows
                cmd = New SqlCommand("insert into MANUFACTURIGDETAILS (itemcode, itemname, batchcode, qty, mid, productcode, dom, pprice, CATEGORY, SUBCATEGORY) values (@itemcode, @itemname, @batchcode, @qty, @mid, @productcode, @dom, @pprice, @CATEGORY, @SUBCATEGORY)", con1, trans)
                cmd.Parameters.Add("@itemcode", SqlDbType.VarChar, 550).Value = r.Cells("colItemcode").Value
                cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 550).Value = r.Cells("colItem").Value
                cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 550).Value = r.Cells("colBatch").Value
                cmd.Parameters.Add("@qty", SqlDbType.Float).Value = r.Cells("colQty").Value
                cmd.Parameters.Add("@mid", SqlDbType.VarChar, 250).Value = txtMid.Text
                cmd.Parameters.Add("@productcode", SqlDbType.VarChar, 550).Value = productcode
                cmd.Parameters.Add("@dom", SqlDbType.DateTime).Value = dtpdate.Value.Date
                ' The purchase price of each line's chosen batch is read and stored with that
                ' line.
                cmd.Parameters.Add("@pprice", SqlDbType.Money).Value = ss.fetchPurcahsePrice(r.Cells("colCategory").Value, r.Cells("colSubCategory").Value, r.Cells("colItem").Value, r.Cells("colBatch").Value)
                cmd.Parameters.Add("@CATEGORY", SqlDbType.VarChar, 500).Value = r.Cells("colCategory").Value
                cmd.Parameters.Add("@SUBCATEGORY", SqlDbType.VarChar, 500).Value = r.Cells("colSubCategory").Value
                cmd.ExecuteNonQuery()
            Next
            ' The header and lines commit together. On any exception both are rolled back, and the
            ' handler exits before any stock change.
            trans.Commit()
            con1.Close()
        Catch ex As Exception
            trans.Rollback()
            con1.Close()
            MsgBox("failed")
            Exit Sub
        End Try
        ' Stock changes only after the commit, with one call per line outside trans. Engineer-wise
        ' lines go to tc.UpdateStock with the engineer's name, and other lines go to
        ' op.reducestock.
        For Each r As DataGridViewRow In dgv.Rows
            If EngineerWise Then
                tc.UpdateStock(r.Cells("colCategory").Value, r.Cells("colSubCategory").Value, r.Cells("colItem").Value, r.Cells("colBatch").Value, eng, r.Cells("colQty").Value)
            Else
                op.reducestock(r.Cells("colCategory").Value, r.Cells("colSubCategory").Value, r.Cells("colItem").Value, r.Cells("colQty").Value, r.Cells("colBatch").Value)
            End If
        Next
        MsgBox("Production entered successfully", MsgBoxStyle.Information, "Production Entry")
        ' Refresh clears the grid, so Save refuses until Get Items runs again. productcode,
        ' machinecode and capacity keep their old values until then.
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        dgv.Rows.Clear()
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then c.Text = ""
        Next
        ' Reloading recomputes the batch id and refills the make and engineer lists.
        Manufacturing_Items_Load(sender, e)
    End Sub
End Class
