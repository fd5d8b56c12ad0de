Imports System.Data.SqlClient
''' <summary>
''' Machine opening stock: machine_stock rows with stocktype 'op', each with its unstamped
''' stamping_details row and a machine ID. This form takes a quantity and numbers the machines
''' itself ("M-OP-" and the machine ID), as purchase entry does without serial numbers;
''' OpeningStockEntryOld takes one serial number per machine.
''' </summary>
Public Class OpeningStockEntry
    Dim mac As New machinepurchaseentryclass
    Dim con As New connectionclass
    ''' <summary>
    ''' con1 and trans are set only by btnSave_Click. insertopeningstock, UpdateMachineID and
    ''' GenerateMachineID run their commands on these two fields, so those helpers work only inside
    ''' that save's open transaction.
    ''' </summary>
    Dim con1 As SqlConnection
    Dim trans As SqlTransaction
    Dim User As New clsUserRights

    ''' <summary>
    ''' False gives quantity mode. Load then enables the quantity box instead of the serial box, and
    ''' btnAdd_Click adds one row per machine with no serial. OpeningStockEntryOld overrides this to
    ''' True, so each row takes a serial number.
    ''' </summary>
    Protected Overridable ReadOnly Property WithSlNo() As Boolean
        Get
            Return False
        End Get
    End Property

    Private Sub OpeningStockEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A database error while loading the manufacturer list or the user rights closes the form
        ' and returns to the login form.
        Try
            txtSLNo.Enabled = WithSlNo
            txtQty.Enabled = Not WithSlNo
            cbocompany.Items.Clear()
            cbocompany.Items.AddRange(mac.Autocompletecompany.ToArray)
            ' Loads the rights that btnSave_Click checks before it writes anything.
            User.SetUserRights(master1.lblUser.Text.Trim)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub cbocompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbocompany.SelectedIndexChanged
        cbomodel.Items.Clear()
        ' Models are reloaded for the chosen manufacturer, so changing the manufacturer replaces
        ' the earlier model list.
        cbomodel.Items.AddRange(mac.Autocompletemodel(cbocompany.Text.Trim).ToArray)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim company As String = cbocompany.Text.Trim.ToUpper
        Dim model As String = cbomodel.Text.Trim.ToUpper
        Dim slno As String = txtSLNo.Text.Trim.ToUpper
        ' Checks run in order and stop at the first failure, which shows a message and focuses the
        ' field to correct.
        If company = "" Then
            MsgBox("Please select a manufacturar's name", MsgBoxStyle.Information, "Select Manufacturar")
            cbocompany.Focus()
        ElseIf model = "" Then
            MsgBox("Please select a mechine model", MsgBoxStyle.Information, "Select Model")
            cbomodel.Focus()
        ElseIf mac.getcode(company, model, Nothing, Nothing) Is Nothing Then
            MsgBox("The Machine does not exist!,Please try another model", MsgBoxStyle.Information, "Invalid")
            cbocompany.Focus()
        ElseIf WithSlNo And slno = "" Then
            MsgBox("Please enter MECINE SLNO ", MsgBoxStyle.Information, "Mechine Slno")
            txtSLNo.Focus()
        ElseIf Not WithSlNo And Val(txtQty.Text) <= 0 Then
            MsgBox("Please enter valid Qty ", MsgBoxStyle.Information, "Mechine Qty")
            txtQty.Focus()
        ElseIf Not IsNumeric(txtPPrice.Text.Trim) OrElse Val(txtPPrice.Text) <= 0 Then
            MsgBox("Please enter the purchase price", MsgBoxStyle.Information, "Purchase Price")
            txtPPrice.Focus()
        ElseIf Not IsNumeric(txtSPrice.Text.Trim) OrElse Val(txtSPrice.Text) <= 0 Then
            MsgBox("Please enter the selling price", MsgBoxStyle.Information, "Selling Price")
            txtSPrice.Focus()
        ElseIf Not IsNumeric(txttax.Text.Trim) Then
            MsgBox("Please enter tax percent", MsgBoxStyle.Information, "Tax Amount")
            txttax.Focus()
        Else
            If WithSlNo Then
                ' A serial number may stand once per make and model, in the grid and in stock.
                For Each r As DataGridViewRow In dgv.Rows
                    If r.Cells("colManufacturar").Value = company And r.Cells("colModel").Value = model And r.Cells("colSlno").Value = slno Then
                        MsgBox("Item Already Exist", MsgBoxStyle.Critical, "Duplicate Entry")
                        Exit Sub
                    End If
                Next
                If mac.checkduplicate(company, model, slno) = "exist" Then
                    MsgBox("Item Already Exist", MsgBoxStyle.Critical, "Duplicate Entry")
                    Exit Sub
                End If
            End If
            ' Without serial numbers one row stands for each machine of the quantity.
            For k As Integer = 1 To IIf(WithSlNo, 1, CInt(Val(txtQty.Text)))
                dgv.Rows.Add(company, model, slno, Val(txtPPrice.Text), Val(txtSPrice.Text), Val(txttax.Text))
            Next
            ' Serial and quantity are cleared, while make, model and prices stay for the next
            ' entry.
            txtSLNo.Clear()
            txtQty.Clear()
            txtSLNo.Focus()
        End If
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        ' Clicks on the header (row -1) or on other columns are ignored, and only the btnRemove
        ' column deletes a row.
        If e.RowIndex >= 0 AndAlso dgv.Columns(e.ColumnIndex).Name = "btnRemove" Then dgv.Rows.RemoveAt(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Writes every grid row in one transaction: the stock row, its stamping row and the machine ID
    ''' counter, in the order of machine purchase entry.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Checked before any connection is opened, so a user without add rights writes nothing.
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If dgv.Rows.Count = 0 Then
            MsgBox("Please add the machines", MsgBoxStyle.Information, "Opening Stock")
            Exit Sub
        End If
        con1 = New SqlConnection(con.dupconstr)
        con1.Open()
        trans = con1.BeginTransaction
        Try
            ' The counter is read once, and the row at offset k gets id no + k + 1. With a stored
            ' no of 40 and three rows, the ids are 41, 42 and 43, and the counter ends at 43 after
            ' three increments.
            Dim no As Integer = GenerateMachineID()
            For k As Integer = 0 To dgv.Rows.Count - 1
                Dim r As DataGridViewRow = dgv.Rows(k)
                Dim company As String = r.Cells("colManufacturar").Value
                Dim model As String = r.Cells("colModel").Value
                Dim id As Integer = no + k + 1
                Dim slno As String = r.Cells("colSlno").Value
                ' Only quantity-mode rows lack a serial. They are numbered "M-OP-" and the id, as
                ' M-OP-41 in the example above.
                If slno = "" Then slno = "M-OP-" & id
                ' Looked up again on the open connection and transaction, since the grid holds
                ' only make and model.
                Dim code As String = mac.getcode(company, model, con1, trans)
                insertopeningstock(code, company, model, slno, dtpdate.Value.Date, r.Cells("colPrice").Value, r.Cells("colSprice").Value, r.Cells("colStax").Value, id)
                ' The stamping row gets the same serial and id as the stock row, with the capacity
                ' fetched for that make and model.
                mac.insertstampingwithcode(code, company, model, slno, mac.fetchcapacity(company, model, con1, trans), id, con1, trans)
                ' Raising the counter once per row keeps it equal to the last id used, so the next
                ' save starts after it.
                UpdateMachineID()
            Next
            trans.Commit()
            con1.Close()
            MsgBox("Opening stock entered successfully", MsgBoxStyle.Information, "Opening Stock")
            dgv.Rows.Clear()
        Catch ex As Exception
            trans.Rollback()
            con1.Close()
            MsgBox("failed")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one stock row of type 'op' and returns the affected row count, which btnSave_Click
    ''' does not check. tax is the purchase price times the percent over 100, so 20000 at 18 gives
    ''' 3600. machine_id is stored as "M" and the id, as M41.
    ''' </summary>
    Private Function insertopeningstock(ByVal code As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal pdate As Date, ByVal p_price As Double, ByVal s_price As Double, ByVal taxper As Double, ByVal MachineId As Integer) As Integer
        ' GST stays 0 here; AddGST sets it on opening stock later.
        Dim cmd As New SqlCommand("insert into machine_stock(code,company,model,meslno,pdate,p_price,s_price,TAXper,tax,stocktype,machine_id,CGST,SGST,state) values(@code,@company,@model,@meslno,@pdate,@p_price,@s_price,@taxper,@tax,'op',@machine_id,0,0,'')", con1, trans)
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = code
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime).Value = pdate
        cmd.Parameters.Add("@p_price", SqlDbType.Money).Value = p_price
        cmd.Parameters.Add("@s_price", SqlDbType.Money).Value = s_price
        cmd.Parameters.Add("@taxper", SqlDbType.Float).Value = taxper
        cmd.Parameters.Add("@tax", SqlDbType.Float).Value = p_price * taxper / 100
        cmd.Parameters.Add("@machine_id", SqlDbType.VarChar, 500).Value = "M" & MachineId
        Return cmd.ExecuteNonQuery()
    End Function

    Private Function UpdateMachineID() As Integer
        Dim cmd As New SqlCommand("update machineid set no=no+1 ", con1, trans)
        Return cmd.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' Returns the stored counter, or 1 when the column holds NULL. btnSave_Click then adds the row
    ''' offset plus 1 to it.
    ''' </summary>
    Private Function GenerateMachineID() As Integer
        Dim cmd As New SqlCommand("select no from machineid  ", con1, trans)
        Dim No As Object = cmd.ExecuteScalar
        Return IIf(IsDBNull(No), 1, No)
    End Function

    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        dgv.Rows.Clear()
        ' Only controls placed directly on the form are blanked. Load is then rerun to refill the
        ' manufacturer list and the rights.
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then c.Text = ""
        Next
        OpeningStockEntry_Load(sender, e)
    End Sub
End Class
