Imports System.Data.SqlClient
''' <summary>
''' Finished stock entry: machines of a production batch (MANUFACTURINGMASTER) go into saleable
''' stock as machine_stock rows with stocktype 'MF' and batchcode = the batch's Mid, each with its
''' unstamped stamping_details row and a machine ID. The batch's qty goes down by as many, so
''' ManufacturedStockReport shows what is still pending. This form takes a quantity and numbers
''' the machines itself ("M-", Mid and the machine ID); ManufacturedStockEntryOld takes one
''' serial number per machine.
''' </summary>
Public Class ManufacturedStockEntry
    Dim mac As New machinepurchaseentryclass
    Dim con As New connectionclass
    ''' <summary>
    ''' A new connection is created for each save and closed on both commit and rollback.
    ''' GenerateMachineID and UpdateMachineID depend on it and trans being set.
    ''' </summary>
    Dim con1 As SqlConnection
    Dim trans As SqlTransaction
    Dim User As New clsUserRights
    ''' <summary>
    ''' The batch loaded from cboMid, and its machine code.
    ''' </summary>
    Dim batchmid As String = ""
    Dim machinecode As String = ""

    ''' <summary>
    ''' Decides whether machines are entered one serial at a time (True) or by quantity (False). A
    ''' derived form overrides it, and Load enables only the matching textbox.
    ''' </summary>
    Protected Overridable ReadOnly Property WithSlNo() As Boolean
        Get
            Return False
        End Get
    End Property

    Private Sub ManufacturedStockEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtSLNo.Enabled = WithSlNo
            txtQty.Enabled = Not WithSlNo
            cboMid.Items.Clear()
            ' Only open batches with a pending quantity are listed. A batch that has been fully
            ' stocked drops out when the form reloads.
            Dim cmd As New SqlCommand("select mid from MANUFACTURINGMASTER where status=0 and qty>0", con.sqlcon)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            While dr.Read
                cboMid.Items.Add(dr(0))
            End While
            dr.Close()
            cmd.Connection.Close()
            User.SetUserRights(master1.lblUser.Text.Trim)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the batch; the cost of a machine is the spares the batch used, divided by the
    ''' machines it was for (still pending plus already stocked).
    ''' </summary>
    Private Sub cboMid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMid.TextChanged
        ' batchmid is cleared first, so btnAdd_Click refuses rows until a batch has actually been
        ' found. If the query finds no row, it stays empty.
        batchmid = ""
        dgv.Rows.Clear()
        For Each t As TextBox In New TextBox() {txtmake, txtmodel, txtcapacity, txtpending, txtcost}
            t.Text = ""
        Next
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select machinecode, machinename, model, capacity, qty, (select sum(qty*pprice) from MANUFACTURIGDETAILS d where d.mid=m.mid and d.status=0), (select count(*) from machine_stock s where s.stocktype='MF' and s.batchcode=m.mid) from MANUFACTURINGMASTER m where mid=@mid and status=0 and qty>0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@mid", SqlDbType.VarChar, 150).Value = cboMid.Text.Trim
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        If dt.Rows.Count = 0 Then Exit Sub
        Dim r As DataRow = dt.Rows(0)
        batchmid = cboMid.Text.Trim
        machinecode = r(0) & ""
        txtmake.Text = r(1) & ""
        txtmodel.Text = r(2) & ""
        txtcapacity.Text = r(3) & ""
        txtpending.Text = r(4)
        ' Cost per machine is the spares total divided by pending plus stocked machines. For
        ' example, 9000 of spares, 2 pending and 1 already in machine_stock give 9000/3 = 3000. If
        ' no spare rows exist, r(5) is null and the cost is 0.
        txtcost.Text = Math.Round(Val(r(5) & "") / (r(4) + r(6)), 2)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim slno As String = txtSLNo.Text.Trim.ToUpper
        ' In serial mode each Add is exactly one machine. Otherwise the quantity box gives the
        ' count.
        Dim n As Integer = IIf(WithSlNo, 1, Val(txtQty.Text))
        If batchmid = "" Then
            MsgBox("Please select a production no", MsgBoxStyle.Information, "Finished Stock Entry")
            cboMid.Focus()
        ElseIf WithSlNo And slno = "" Then
            MsgBox("Please enter MECINE SLNO ", MsgBoxStyle.Information, "Mechine Slno")
            txtSLNo.Focus()
        ElseIf n <= 0 Then
            MsgBox("Please enter valid Qty ", MsgBoxStyle.Information, "Mechine Qty")
            txtQty.Focus()
        ElseIf dgv.Rows.Count + n > Val(txtpending.Text) Then
            MsgBox("Quantity more than stock")
            txtQty.Focus()
        Else
            If WithSlNo Then
                For Each r As DataGridViewRow In dgv.Rows
                    ' Blocks a serial repeated in the grid. The next check blocks one that
                    ' mac.checkduplicate reports as "exist" for the same make and model.
                    If r.Cells("colSlno").Value = slno Then
                        MsgBox("Item Already Exist", MsgBoxStyle.Critical, "Duplicate Entry")
                        Exit Sub
                    End If
                Next
                If mac.checkduplicate(txtmake.Text, txtmodel.Text, slno) = "exist" Then
                    MsgBox("Item Already Exist", MsgBoxStyle.Critical, "Duplicate Entry")
                    Exit Sub
                End If
            End If
            For k As Integer = 1 To n
                ' In quantity mode the serial cell gets the (normally empty) serial text, and the
                ' number is assigned at save time.
                dgv.Rows.Add(slno)
            Next
            txtSLNo.Clear()
            txtQty.Clear()
        End If
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        ' RowIndex >= 0 ignores clicks on the header row.
        If e.RowIndex >= 0 AndAlso dgv.Columns(e.ColumnIndex).Name = "btnRemove" Then dgv.Rows.RemoveAt(e.RowIndex)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If User.Right_To_Add_Trn = False Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If dgv.Rows.Count = 0 Then
            MsgBox("Please add the machines", MsgBoxStyle.Information, "Finished Stock Entry")
            Exit Sub
        End If
        If Not IsNumeric(txtSPrice.Text.Trim) OrElse Val(txtSPrice.Text) <= 0 Then
            MsgBox("Please enter the selling price", MsgBoxStyle.Information, "Selling Price")
            txtSPrice.Focus()
            Exit Sub
        End If
        Dim make As String = txtmake.Text
        Dim model As String = txtmodel.Text
        con1 = New SqlConnection(con.dupconstr)
        con1.Open()
        trans = con1.BeginTransaction
        Try
            ' The counter is read inside the transaction, and machines get ids counting up from
            ' the next one. For example, a stored 10 and three rows give ids 11, 12 and 13.
            Dim no As Integer = GenerateMachineID()
            Dim code As String = mac.getcode(make, model, con1, trans)
            Dim capacity As String = mac.fetchcapacity(make, model, con1, trans)
            For k As Integer = 0 To dgv.Rows.Count - 1
                Dim id As Integer = no + k + 1
                Dim slno As String = dgv.Rows(k).Cells("colSlno").Value
                ' Rows without a serial get one built from the batch and id. For example, batch B7
                ' with id 11 gives "M-B7-11".
                If slno = "" Then slno = "M-" & batchmid & "-" & id
                Dim cmd As New SqlCommand("insert into machine_stock(code,company,model,meslno,pdate,p_price,s_price,TAXper,tax,stocktype,batchcode,machine_id,CGST,SGST,state) values(@code,@company,@model,@meslno,@pdate,@p_price,@s_price,@taxper,@tax,'MF',@batchcode,@machine_id,0,0,'')", con1, trans)
                cmd.Parameters.Add("@code", SqlDbType.VarChar, 500).Value = code
                cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = make
                cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
                cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = slno
                cmd.Parameters.Add("@pdate", SqlDbType.DateTime).Value = dtpdate.Value.Date
                cmd.Parameters.Add("@p_price", SqlDbType.Money).Value = Val(txtcost.Text)
                cmd.Parameters.Add("@s_price", SqlDbType.Money).Value = Val(txtSPrice.Text)
                cmd.Parameters.Add("@taxper", SqlDbType.Float).Value = Val(txttax.Text)
                ' Tax is taken on cost, not on selling price. For example, cost 3000 at 18 gives
                ' 540.
                cmd.Parameters.Add("@tax", SqlDbType.Float).Value = Val(txtcost.Text) * Val(txttax.Text) / 100
                cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 550).Value = batchmid
                ' machine_id is "M" plus the same number used in the serial and passed to the
                ' stamping row.
                cmd.Parameters.Add("@machine_id", SqlDbType.VarChar, 500).Value = "M" & id
                cmd.ExecuteNonQuery()
                mac.insertstampingwithcode(code, make, model, slno, capacity, id, con1, trans)
                ' The counter is bumped once per machine, so after three rows a stored 10 becomes
                ' 13, the last id issued.
                UpdateMachineID()
            Next
            ' One MANUFACTURED_STOCK row records the whole save, with qty equal to the number of
            ' grid rows.
            Dim ms As New SqlCommand("insert into MANUFACTURED_STOCK (machinecode, mdate, machinename, model, qty, capacity, batchcode) values (@machinecode, @mdate, @machinename, @model, @qty, @capacity, @batchcode)", con1, trans)
            ms.Parameters.Add("@machinecode", SqlDbType.VarChar, 550).Value = machinecode
            ms.Parameters.Add("@mdate", SqlDbType.DateTime).Value = dtpdate.Value.Date
            ms.Parameters.Add("@machinename", SqlDbType.VarChar, 550).Value = make
            ms.Parameters.Add("@model", SqlDbType.VarChar, 550).Value = model
            ms.Parameters.Add("@qty", SqlDbType.Float).Value = dgv.Rows.Count
            ms.Parameters.Add("@capacity", SqlDbType.VarChar, 550).Value = txtcapacity.Text
            ms.Parameters.Add("@batchcode", SqlDbType.VarChar, 550).Value = batchmid
            ms.ExecuteNonQuery()
            ' Pending qty falls by the machines stocked, for example 5 - 3 = 2. At 0 the batch no
            ' longer appears in the list.
            Dim mm As New SqlCommand("update MANUFACTURINGMASTER set qty=qty-@qty where mid=@mid and status=0", con1, trans)
            mm.Parameters.Add("@qty", SqlDbType.Float).Value = dgv.Rows.Count
            mm.Parameters.Add("@mid", SqlDbType.VarChar, 150).Value = batchmid
            mm.ExecuteNonQuery()
            trans.Commit()
            con1.Close()
            MsgBox("Finished stock entered successfully", MsgBoxStyle.Information, "Finished Stock Entry")
            btnRefresh_Click(sender, e)
        Catch ex As Exception
            ' Any failure undoes the stock, stamping, counter and batch changes together.
            trans.Rollback()
            con1.Close()
            MsgBox("failed")
        End Try
    End Sub

    Private Function UpdateMachineID() As Integer
        Dim cmd As New SqlCommand("update machineid set no=no+1 ", con1, trans)
        Return cmd.ExecuteNonQuery
    End Function
    Private Function GenerateMachineID() As Integer
        Dim cmd As New SqlCommand("select no from machineid  ", con1, trans)
        Dim No As Object = cmd.ExecuteScalar
        ' An empty counter value starts numbering from 1, so the first machine gets id 2.
        Return IIf(IsDBNull(No), 1, No)
    End Function

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        dgv.Rows.Clear()
        For Each c As Control In Me.Controls
            ' Clears every textbox and combo box directly on the form, including the selling price
            ' and tax.
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then c.Text = ""
        Next
        ' Reloading refreshes the batch list, so pending quantities and finished batches reflect
        ' the save just made.
        ManufacturedStockEntry_Load(sender, e)
    End Sub
End Class
