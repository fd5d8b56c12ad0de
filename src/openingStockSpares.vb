''' <summary>
''' Records opening stock for spare-part batches against a grid of master items. The grid is filled
''' on load, or refilled by prefix as text is typed, and choosing a row copies that item into the
''' entry fields. Leaving the batch code box looks up an active stock row for the item, batch,
''' category and subcategory. If one exists, its prices and taxes are copied in and locked. Add
''' validates the fields, then either updates or inserts that stock row inside one transaction on
''' con1. Delete sets the row's status to 1 once it exists and no status-0 sales row uses it. Every
''' batch code in the database carries an "OP" suffix.
''' </summary>
Public Class openingStockSpares
    Dim sp As New sparesmasterclass
    Dim spe As New sparespurchaseentryclass
    Dim con As New connectionclass
    Dim qry As String
    Dim op As New operations
    ''' <summary>
    ''' Kept as a field so the Catch in Add can roll back the transaction begun in its Try.
    ''' </summary>
    Dim trans As SqlClient.SqlTransaction
    ''' <summary>
    ''' A connection separate from con.dupcon, built from the same dupconstr. It carries the Add
    ''' transaction and the autocomplete query. The lookup queries open and close con.dupcon on
    ''' their own.
    ''' </summary>
    Dim con1 As New SqlClient.SqlConnection(con.dupconstr)
    Dim User As New clsUserRights
    Dim com As New companyregisteration
    Dim tax As Double

    ''' <summary>
    ''' Runs on first show and again after each successful add or delete, and from the Clear button.
    ''' Each run rebuilds the grid and reloads the rights. The Tax % box is always made visible
    ''' here, which decides the tax check in Add and where Enter leads from the sales price box.
    ''' </summary>
    Private Sub openingStockSpares_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim a As String = com.load_GST_Status()
        Label8.Text = "Tax %"
        txtTax.Visible = True
        loadgrid()
        ' Rights come from the user named on master2's label. Add reads Right_To_Add_Mst and
        ' Delete reads Right_To_Del_Mst from them.
        User.SetUserRights(master2.lblUser.Text.Trim)
    End Sub

    ''' <summary>
    ''' Fills the grid in the layout the select handler reads. Table column 2 goes to cell 1
    ''' (category) and column 3 to cell 2 (subcategory). Column 0 goes to cell 3 (item code) and
    ''' column 1 to cell 4 (name). Any exception is swallowed, so a failure leaves the grid empty or
    ''' part-filled with no message.
    ''' </summary>
    Sub loadgrid()
        Try
            Dim dt As New DataTable
            dt.Clear()
            dt = sp.loadgridforop()
            dgv.Rows.Clear()
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                Dim p As Integer = dgv.NewRowIndex
                ' The grid is cleared just before the loop, so after this Add the row at index i
                ' is the one just appended.
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(2)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(3)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(0)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(1)
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only clicks in the btnselect column act. The item code box is disabled so the chosen item
    ''' can't be edited by hand. Focus then moves to the batch code box, whose Leave event loads any
    ''' existing prices. Any exception here closes the form and shows the login form.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            If dgv.Columns(e.ColumnIndex).Name = "btnselect" Then
                If dgv.CurrentRow.Cells("btnselect").Value = "" Then
                    Exit Sub
                End If
                dgv.CurrentRow.Selected = True
                txtitemcode.Enabled = False
                txtitemcode.Text = dgv.CurrentRow.Cells(3).Value.ToString.Trim
                txtItemname.Text = dgv.CurrentRow.Cells(4).Value.ToString.Trim
                txtCategory.Text = dgv.CurrentRow.Cells(1).Value.ToString.Trim
                txtSubCategory.Text = dgv.CurrentRow.Cells(2).Value.ToString.Trim
                txtbcode.Focus()
            End If
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtItemGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemGroup.TextChanged
        loadgridbyname()
    End Sub

    ''' <summary>
    ''' Refills the grid from the group text with "%" appended; typing "BR" sends "BR%", and an
    ''' empty box sends "%". This source's columns differ from loadgrid: 5 to cell 1, 6 to cell 2, 0
    ''' to cell 3, 1 to cell 4 and 2 to cell 5. Errors are swallowed.
    ''' </summary>
    Sub loadgridbyname()
        Try
            Dim dt As New DataTable
            dgv.Rows.Clear()
            dt = sp.loadgridbyname(txtItemGroup.Text.Substring(0) + "%")
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                Dim c As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = dt.Rows(i).Item(5)
                dgv.Rows(i).Cells(2).Value = dt.Rows(i).Item(6)
                dgv.Rows(i).Cells(3).Value = dt.Rows(i).Item(0)
                dgv.Rows(i).Cells(4).Value = dt.Rows(i).Item(1)
                dgv.Rows(i).Cells(5).Value = dt.Rows(i).Item(2)
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in order, and the first failure shows a message, resets the offending box and
    ''' exits. Prices and quantity must parse as numbers and must not be zero, so "0" and "0.00" are
    ''' both rejected.
    ''' </summary>
    Private Sub bntAdd_Click(sender As Object, e As EventArgs) Handles bntAdd.Click
        Dim ma, mb As Integer
        If User.Right_To_Add_Mst = False Then
            MsgBox("You Have No Right To Add Master", MsgBoxStyle.Critical)
            Exit Sub
        ElseIf txtitemcode.Text.Trim = "" Then
            MsgBox("Please choose an item", MsgBoxStyle.Information, "Choose item")
            txtitemcode.Focus()
            Exit Sub
        ElseIf Not IsNumeric(txtPurchaseprice.Text.Trim) Then
            MsgBox("Please enter the unit price", MsgBoxStyle.Information, "Enter unit Price")
            txtPurchaseprice.Clear()
            txtPurchaseprice.Focus()
            Exit Sub
        ElseIf Not IsNumeric(txtSalesprice.Text.Trim) Then
            MsgBox("Please enter the selling price", MsgBoxStyle.Information, "Enter unit Price")
            txtSalesprice.Clear()
            txtSalesprice.Focus()
            Exit Sub
        ElseIf Val(txtPurchaseprice.Text.Trim) = 0 Then
            MsgBox("Please enter the unit price", MsgBoxStyle.Information, "Enter Selling Price")
            txtPurchaseprice.Clear()
            txtPurchaseprice.Focus()
            Exit Sub
        ElseIf Val(txtSalesprice.Text.Trim) = 0 Then
            MsgBox("Please enter the selling price", MsgBoxStyle.Information, "Enter Selling Price")
            txtSalesprice.Clear()
            txtSalesprice.Focus()
            Exit Sub
        ElseIf txtbcode.Text.Trim = "" Then
            MsgBox("Please enter the batchcode", MsgBoxStyle.Information, "Enter batchcode")
            txtbcode.Clear()
            txtbcode.Focus()
            Exit Sub
        ElseIf Not IsNumeric(txtQuantity.Text.Trim) Then
            MsgBox("Please enter the opening stock", MsgBoxStyle.Information, "Enter qty")
            txtQuantity.Clear()
            txtQuantity.Focus()
            Exit Sub
        ElseIf Val(txtQuantity.Text.Trim) = 0 Then
            MsgBox("Please enter the opening stock", MsgBoxStyle.Information, "Enter qty")
            txtQuantity.Clear()
            txtQuantity.Focus()
            Exit Sub
        ElseIf txtTax.Visible Then
            If Not IsNumeric(txtTax.Text.Trim) Then
                MsgBox("Please enter the tax", MsgBoxStyle.Information, "Enter Tax ")
                txtTax.Clear()
                txtTax.Focus()
                Exit Sub
            End If
        ElseIf Not IsNumeric(txtcgst.Text.Trim) And Not IsNumeric(txtcgst.Text.Trim) Then
            MsgBox("Please enter the tax", MsgBoxStyle.Information, "Enter Tax ")
            txtcgst.Focus()
            Exit Sub
        End If
        Try
            ' The existence check and the write both run on con1 inside one transaction. They are
            ' committed together only when the write reports at least one row.
            con1.Open()
            trans = con1.BeginTransaction
            ' A result of 1 means a stock row already exists for this category, subcategory,
            ' upper-cased name and batch code plus "OP".
            ma = spe.itemcheckinstock(txtCategory.Text.Trim, txtSubCategory.Text.Trim, txtItemname.Text.Trim.ToUpper, txtbcode.Text.Trim.ToUpper + "OP", con1, trans)
            If ma = 1 Then
                ' For an existing batch only the quantity text is passed. Prices and taxes are not
                ' sent, as fetchsp_up_tax has already locked them to the stored values.
                mb = spe.updatestock(txtCategory.Text.Trim, txtSubCategory.Text.Trim, txtItemname.Text.Trim.ToUpper, txtQuantity.Text.Trim, txtbcode.Text.Trim + "OP", con1, trans)
            Else
                ' A new batch gets every field converted with Val. The tax value is passed in two
                ' argument positions, and the sales price is passed as text.
                mb = spe.insertstock(txtItemname.Text.Trim.ToUpper, Val(txtQuantity.Text.Trim), Val(txtTax.Text.Trim), Val(txtPurchaseprice.Text.Trim), txtSalesprice.Text.Trim, txtbcode.Text.Trim.ToUpper + "OP", Val(txtTax.Text.Trim), txtCategory.Text.Trim, txtSubCategory.Text.Trim, Val(txtcgst.Text.Trim), Val(txtsgst.Text.Trim), "", con1, trans)
            End If
            ' On success the form is reset through Clear and Load. A zero result rolls back and
            ' closes with no message.
            If mb > 0 Then
                trans.Commit()
                con1.Close()
                MsgBox("Inserted successfully", MsgBoxStyle.Information, "Opening Stock")
                Clear()
                openingStockSpares_Load(sender, e)
                dgv.Focus()
            Else
                trans.Rollback()
                con1.Close()
            End If
        Catch ex As Exception
            ' After a commit or rollback, SqlTransaction.Connection becomes Nothing. So an
            ' exception thrown after the commit, for example while reloading, does not try a
            ' second rollback.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Setting cgst and sgst to 0 fires their TextChanged handlers, which rewrite txtTax as the
    ''' sum. The tax box therefore ends showing "0" rather than empty.
    ''' </summary>
    Sub Clear()
        txtItemname.Clear()
        txtitemcode.Clear()
        txtItemGroup.Clear()
        txtTax.Clear()
        txtSalesprice.Clear()
        txtPurchaseprice.Clear()
        txtbcode.Clear()

        txtQuantity.Clear()
        txtCategory.Clear()
        txtSubCategory.Clear()
        txtcgst.Text = 0
        txtsgst.Text = 0
    End Sub

    ''' <summary>
    ''' Delete goes through the rights check, a chosen item, a batch code, the batch still being
    ''' active in stock and no sales use. It then asks for confirmation. Answering No leaves mc at
    ''' 0, so nothing changes and no message appears. Any exception closes the form and shows the
    ''' login form.
    ''' </summary>
    Private Sub bntDelete_Click(sender As Object, e As EventArgs) Handles bntDelete.Click
        Dim ma, mc As Integer
        Dim mb As Integer
        Try
            If User.Right_To_Del_Mst = False Then
                MsgBox("You Have No Right To Delete Master", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If txtitemcode.Text = "" Then
                MsgBox("Please choose an item", MsgBoxStyle.Information, "Choose item")
                txtitemcode.Focus()
                Exit Sub
            End If
            If txtbcode.Text = "" Then
                MsgBox("Please enter batchcode", MsgBoxStyle.Information, "Batch Details")
                txtbcode.Focus()
                Exit Sub
            Else
                ' Checkbcode1 appends "OP" itself, so the raw batch code is passed here.
                ' Checksalesstatus and updatestockostock below are given the code with "OP"
                ' already appended.
                ma = Checkbcode1(txtItemname.Text.Trim, txtbcode.Text.Trim)
                If ma = 0 Then
                    MsgBox("Batchcode Not Present")
                    Clear()
                    openingStockSpares_Load(sender, e)
                    Exit Sub
                End If
                ' The batch code goes to the sales lookup with the "OP" suffix, as sales store it. A
                ' result of 1 means a matching sales row with status 0 exists, and removal stops there.
                mb = Checksalesstatus(txtItemname.Text.Trim, txtbcode.Text.Trim + "OP")
                If mb = 1 Then
                    MsgBox("This Record Cannot be Removed")
                    Clear()
                    openingStockSpares_Load(sender, e)
                    Exit Sub
                End If

                If MsgBox("Stock of this item will be cleared and you have to Re-enter the opening stock", MsgBoxStyle.YesNo, "Opening Stock") = MsgBoxResult.Yes Then
                    mc = updatestockostock(txtCategory.Text.Trim, txtSubCategory.Text.Trim, txtItemname.Text.Trim, txtbcode.Text.Trim + "OP")
                Else

                End If
            End If
            If mc > 0 Then
                MsgBox("Removed successfully", MsgBoxStyle.Information, "Opening Stock")
                Clear()
                openingStockSpares_Load(sender, e)
            End If
        Catch ex As Exception
            login.Show()
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns 1 when an active (status 0) stock row matches the item and the batch code plus "OP",
    ''' else 0. The Catch swallows errors, and the Function then ends without a Return, so it yields
    ''' 0. Delete then reports the batch as not present.
    ''' </summary>
    Function Checkbcode1(ByVal item As String, ByVal bcode As String) As Integer
        Dim cknum As Integer
        Try
            qry = "select itemname from spares_stock where status=0 and batchcode=@bcode  and itemname=@item"
            Dim cmd As New SqlClient.SqlCommand(qry, con.dupcon)
            cmd.Parameters.Add("@bcode", SqlDbType.VarChar, 200).Value = Trim(bcode + "OP")
            cmd.Parameters.Add("@item", SqlDbType.VarChar, 200).Value = item.Trim
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            Dim cmdexe As SqlClient.SqlDataReader = cmd.ExecuteReader
            If cmdexe.HasRows Then
                While cmdexe.Read
                    ' The row counts only if its stored name also equals the trimmed input under
                    ' VB's string comparison, on top of the SQL match.
                    If item.Trim = cmdexe.Item(0) Then
                        cknum = 1
                    End If
                End While
                cmdexe.Close()
            End If
            con.dupcon.Close()
            Return cknum
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns 1 when any status-0 sales detail row has this item and batch code. Errors are
    ''' rethrown to Delete's handler, which closes the form.
    ''' </summary>
    Function Checksalesstatus(ByVal item As String, ByVal bcode As String) As Integer
        Dim cknum As Integer
        Try
            qry = "select itemname from spares_sales_details  where status=0 and batchcode=@bcode  and itemname=@item "
            Dim cmd As New SqlClient.SqlCommand(qry, con.dupcon)
            cmd.Parameters.Add("@bcode", SqlDbType.VarChar, 100).Value = bcode
            cmd.Parameters.Add("@item", SqlDbType.VarChar, 100).Value = item
            If con.sqlcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            Dim cmdexe As SqlClient.SqlDataReader = cmd.ExecuteReader
            While cmdexe.Read
                If item = cmdexe.Item(0) Then
                    cknum = 1
                End If
            End While
            cmdexe.Close()
            con.dupcon.Close()
            Return cknum
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Deletes softly by setting status to 1 on every stock row matching all four keys. It returns
    ''' the affected count, which Delete treats as success when above 0. There is no Try, so
    ''' failures go to Delete's Catch.
    ''' </summary>
    Function updatestockostock(ByVal Category As String, ByVal subcategory As String, ByVal itemname As String, ByVal bcode As String) As Integer
        Dim qry As String = "update spares_stock set status=1 where itemname=@itemname and batchcode=@bcode and category=@category and subcategory=@subcategory "
        Dim cmd As New SqlClient.SqlCommand(qry, con.dupcon)
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 300).Value = itemname
        cmd.Parameters.Add("@bcode", SqlDbType.VarChar, 300).Value = bcode
        cmd.Parameters.Add("@Category", SqlDbType.VarChar, 300).Value = Category
        cmd.Parameters.Add("@subcategory", SqlDbType.VarChar, 300).Value = subcategory
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim i As Integer = cmd.ExecuteNonQuery
        con.dupcon.Close()
        Return i
    End Function

    ''' <summary>
    ''' Enter here moves focus to quantity, which also fires this box's Leave event and so the price
    ''' lookup.
    ''' </summary>
    Private Sub txtbcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtQuantity.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The price boxes are disabled when an existing batch was found. Enter then falls through to
    ''' the Add button, or to Delete if Add can't take focus.
    ''' </summary>
    Private Sub txtQuantity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQuantity.KeyDown
        If e.KeyCode = Keys.Enter Then

            If txtPurchaseprice.CanFocus = True Then
                txtPurchaseprice.Focus()
            ElseIf bntAdd.CanFocus = True Then
                bntAdd.Focus()

            Else
                bntDelete.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            txtbcode.Focus()
        End If
    End Sub

    Private Sub txtPurchaseprice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPurchaseprice.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSalesprice.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtQuantity.Focus()
        End If
    End Sub

    Private Sub txtSalesprice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesprice.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtTax.Visible = True Then
                txtTax.Focus()
            Else
                txtcgst.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            txtPurchaseprice.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the tax box jumps to Add, and Escape steps back to the sales price.
    ''' </summary>
    Private Sub txtTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTax.KeyDown
        If e.KeyCode = Keys.Enter Then
            bntAdd.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtSalesprice.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Any exit from the batch code box, by Tab, Enter or click, refreshes the price fields for the
    ''' chosen item and batch.
    ''' </summary>
    Private Sub txtbcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbcode.Leave
        fetchsp_up_tax()
    End Sub

    ''' <summary>
    ''' Looks up the active stock row for the upper-cased item, the batch code plus "OP", the
    ''' category and the subcategory. If found, the five price and tax boxes are filled and disabled
    ''' so Add reuses the stored values. With several rows, the last one read wins. If none is
    ''' found, the boxes are unlocked and cleared for a new batch.
    ''' </summary>
    Sub fetchsp_up_tax()
        Dim cmd1 As New SqlClient.SqlCommand("Select pprice,sprice,tax,stax,cgst,sgst from SPARES_STOCK where itemname=@item  and batchcode=@batchcode and status=0 and category=@category and subcategory=@subcategory ", con.dupcon)
        cmd1.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = txtItemname.Text.Trim.ToUpper
        cmd1.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = txtbcode.Text.Trim.ToUpper + "OP"
        cmd1.Parameters.Add("@Category", SqlDbType.VarChar, 500).Value = txtCategory.Text.Trim
        cmd1.Parameters.Add("@SubCategory", SqlDbType.VarChar, 500).Value = txtSubCategory.Text.Trim.Trim
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim readerstyle4 As SqlClient.SqlDataReader = cmd1.ExecuteReader
        If readerstyle4.HasRows Then
            While readerstyle4.Read
                ' Values are rounded to two places, so a stored 10.456 shows as 10.46.
                txtPurchaseprice.Text = Math.Round(readerstyle4.Item(0), 2)
                txtSalesprice.Text = Math.Round(readerstyle4.Item(1), 2)
                ' This takes column 3 (stax). The two lines after it fire the cgst and sgst
                ' TextChanged handlers, so txtTax ends as cgst plus sgst; cgst 6 and sgst 6 leave
                ' 12.
                txtTax.Text = Math.Round(readerstyle4.Item(3), 2)
                txtcgst.Text = Math.Round(readerstyle4.Item(4), 2)
                txtsgst.Text = Math.Round(readerstyle4.Item(5), 2)
                txtPurchaseprice.Enabled = False
                txtSalesprice.Enabled = False
                txtTax.Enabled = False
                txtcgst.Enabled = False
                txtsgst.Enabled = False
            End While
        Else
            txtTax.Enabled = True
            txtPurchaseprice.Enabled = True
            txtSalesprice.Enabled = True
            txtTax.Enabled = True
            txtcgst.Enabled = True
            txtsgst.Enabled = True

            ' Clearing cgst and sgst fires their handlers, so txtTax shows "0" after this branch
            ' rather than empty.
            txtPurchaseprice.Clear()
            txtSalesprice.Clear()
            txtTax.Clear()
            txtcgst.Clear()
            txtsgst.Clear()
        End If
        readerstyle4.Close()
        con.dupcon.Close()
    End Sub

    ''' <summary>
    ''' Enter on Add returns to the tax box, or to quantity when the tax box is locked.
    ''' </summary>
    Private Sub bntAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bntAdd.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtTax.CanFocus = True Then
                txtTax.Focus()
            Else
                txtQuantity.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reruns Load only. The grid and rights are rebuilt, but the entry fields keep their text.
    ''' </summary>
    Private Sub bntclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntclear.Click
        openingStockSpares_Load(sender, e)
    End Sub

    ''' <summary>
    ''' Fills a text box's autocomplete list with the distinct values of one sparesmaster column
    ''' over status-0 rows. The column name is bracket-quoted with "]" doubled, so "a]b" becomes
    ''' [a]]b] and is read as one identifier. Only SqlException is caught, and the box is still
    ''' wired to whatever was collected.
    ''' </summary>
    Private Function AutoCompleteFeilds(ByVal feildname As String, ByVal TxtBox As TextBox)

        Dim Qry As String = "select distinct([" & Replace(feildname, "]", "]]") & "]) from sparesmaster where status=0 "
        Dim autocoll4 As New AutoCompleteStringCollection()
        Dim readerstyle4 As SqlClient.SqlDataReader

        autocoll4.Clear()
        Try
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            Dim Cmd As New SqlClient.SqlCommand(Qry, con1)
            readerstyle4 = Cmd.ExecuteReader()
            While readerstyle4.Read()
                autocoll4.Add(readerstyle4.Item(0))
            End While
            readerstyle4.Close()
            con.dupcon.Close()
        Catch myerror As SqlClient.SqlException
            MsgBox(myerror.Message)
        End Try
        TxtBox.AutoCompleteCustomSource() = autocoll4
        TxtBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        TxtBox.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Function

    ''' <summary>
    ''' Enter moves from CGST to SGST.
    ''' </summary>
    Private Sub txtcgst_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtsgst.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps txtTax equal to CGST plus SGST. Val treats non-numeric text as 0, so "9" and "abc"
    ''' give 9, and "2.5" and "2.5" give 5.
    ''' </summary>
    Private Sub txtcgst_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcgst.TextChanged
        txtTax.Text = Val(txtcgst.Text.Trim) + Val(txtsgst.Text.Trim)
    End Sub

    ''' <summary>
    ''' Enter on SGST jumps to Add, and Escape returns to the sales price.
    ''' </summary>
    Private Sub txtsgst_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            bntAdd.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtSalesprice.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The same sum as the CGST handler, so whichever of the two changes last sets txtTax.
    ''' </summary>
    Private Sub txtsgst_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsgst.TextChanged
        txtTax.Text = Val(txtcgst.Text.Trim) + Val(txtsgst.Text.Trim)
    End Sub

    Private Sub txtSalesprice_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSalesprice.TextChanged

    End Sub

    Private Sub Label21_Click(sender As System.Object, e As System.EventArgs) Handles Label21.Click

    End Sub

    ''' <summary>
    ''' Changing txtTax triggers no recalculation. Only the CGST and SGST handlers write into it.
    ''' </summary>
    Private Sub txtTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTax.TextChanged

    End Sub
End Class
