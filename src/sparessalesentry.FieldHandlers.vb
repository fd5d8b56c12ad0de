Imports System.Data.SqlClient
Partial Public Class sparessalesentry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The print code in sparessalesentry.Print.vb runs each command on sqlcon; every read gives a new,
    ''' already-open connection (connectionclass.sqlcon).
    ''' </summary>
    Private ReadOnly Property sqlcon As SqlConnection
        Get
            Return con.sqlcon
        End Get
    End Property

    ''' <summary>
    ''' Each of these four functions passes straight through to the helper field com, co or oe and
    ''' adds no logic of its own.
    ''' </summary>
    Function load_GST_Status() As String
        Return com.load_GST_Status()
    End Function

    Function fetchcompanydetails() As DataTable
        Return co.fetchcompanydetails()
    End Function

    Function fetchcompanydetailsgst() As DataTable
        Return co.fetchcompanydetailsgst()
    End Function

    Function getoeid(ByVal id As String) As String
        Return oe.getoeid(id)
    End Function

    ''' <summary>
    ''' Prints the staged bill on Form 8 ("8") or Form 8B ("8B"); the without-branch layouts are
    ''' used when the company prints without its name (Print_Without_CmpName), as machine sales does.
    ''' </summary>
    Sub PrintEntry(ByVal formtype As String)
        ' Only the first returned row's Print_Without_CmpName is read; when no rows come back or
        ' the value is DBNull, withoutbranch stays False and the layouts with the branch are used.
        Dim dtA As DataTable = op.selecttype(com.fetch_company)
        Dim withoutbranch As Boolean = False
        If dtA.Rows.Count > 0 Then
            ' With Option Strict Off, the column value is converted implicitly to Boolean on
            ' assignment.
            If Not IsDBNull(dtA.Rows(0).Item("Print_Without_CmpName")) Then withoutbranch = dtA.Rows(0).Item("Print_Without_CmpName")
        End If
        ' Any formtype other than "8", not only "8B", falls to the Form 8B branch.
        If formtype = "8" Then
            If withoutbranch Then report8printwithoutbranch() Else report8print()
        Else
            If withoutbranch Then report8bprintwithoutbranch() Else report8bprint()
        End If
    End Sub

    ''' <summary>
    ''' Clears the combo and refills it from sp.LoadCategory; selecting index 0 then raises
    ''' SelectedIndexChanged, which chains into LoadSubCategory and from there to loaditems.
    ''' </summary>
    Public Sub LoadCategory()
        Dim arr As ArrayList = sp.LoadCategory()
        cmbCategory.Items.Clear()
        cmbCategory.Text = ""
        For i As Integer = 0 To arr.Count - 1
            cmbCategory.Items.Add(arr(i))
        Next
        ' With an empty list, setting SelectedIndex to 0 throws; the empty Catch leaves the combo
        ' blank instead of failing the form.
        Try
            cmbCategory.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadSubCategory()
        ' The category is trimmed and uppercased before the lookup, the same form OldQty uses for
        ' its parameters.
        Dim arr As ArrayList = sp.LoadSubCategory(cmbCategory.Text.Trim().ToUpper())
        cmbSubcategory.Items.Clear()
        cmbSubcategory.Text = ""
        ' The item name is cleared because the subcategory list it belonged to has just been
        ' replaced.
        cmbItemname.Text = ""
        For i As Integer = 0 To arr.Count - 1
            cmbSubcategory.Items.Add(arr(i))
        Next
        Try
            cmbSubcategory.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Quantity of the selected item and batch already saved on the bill being modified.
    ''' </summary>
    Function OldQty() As Double
        ' Sums the quantity of every live line on the bill in txtsearch that matches the item,
        ' batch, category and subcategory; for example, two lines of 3 and 2 give 5.
        Dim cmd As New SqlCommand("select sum(quantity) from spares_sales_details where status=0 and purchaseno=@pno and itemname=@itemname and batchcode=@batchcode and category=@category and subcategory=@subcategory", con.sqlcon)
        cmd.Parameters.Add("@pno", SqlDbType.VarChar, 300).Value = txtsearch.Text.Trim
        cmd.Parameters.Add("@itemname", SqlDbType.VarChar, 500).Value = cmbItemname.Text.Trim.ToUpper
        cmd.Parameters.Add("@batchcode", SqlDbType.VarChar, 500).Value = cbobcode.Text.Trim.ToUpper
        cmd.Parameters.Add("@category", SqlDbType.VarChar, 500).Value = cmbCategory.Text.Trim.ToUpper
        cmd.Parameters.Add("@subcategory", SqlDbType.VarChar, 500).Value = cmbSubcategory.Text.Trim.ToUpper
        ' No Open call precedes ExecuteScalar, so this depends on con.sqlcon handing back an
        ' already-open connection.
        Dim obj As Object = cmd.ExecuteScalar
        cmd.Connection.Close()
        ' SUM returns NULL when no line matches, so a new item on the bill yields 0.
        If obj Is Nothing OrElse IsDBNull(obj) Then Return 0
        Return CDbl(obj)
    End Function

    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        Try
            allclear()
            txtsearch.Clear()
            ' The form's load handler is run again to reload the now-cleared screen; a
            ' SqlException during this closes the form and shows login.
            PURCHASEENTRY_Load(sender, e)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        If txtsearch.Text.Trim = "" Then
            MsgBox("Please enter the bill no", MsgBoxStyle.Information, "Search")
            txtsearch.Focus()
            Exit Sub
        End If
        flag = 1
        loadbypno(txtsearch.Text.Trim)
    End Sub

    ''' <summary>
    ''' Return of a loaded bill, in one transaction: its items go back to stock, the bill and its
    ''' lines are cancelled (status=1), the sales account is zeroed, the debtor is recomputed and the
    ''' cash, bank and income entries of "sse"+bill are taken back.
    ''' </summary>
    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        ' Nothing in the database is touched until the right check, the bill-number check and the
        ' confirmation have all passed.
        If User.Right_To_Del_Trn = False Then
            MsgBox("You Have No Right To Delete Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If txtsearch.Text.Trim = "" Then
            MsgBox("Please search the bill", MsgBoxStyle.Information, "Return")
            txtsearch.Focus()
            Exit Sub
        End If
        If MsgBox("Do you want to return the bill " & txtsearch.Text.Trim & " ?", MsgBoxStyle.YesNo, "Return") = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim pno As String = txtsearch.Text.Trim
        ' Every step below runs on con1 inside trans, so an exception at any point rolls back the
        ' stock, bill, account, cash and bank changes together.
        If con1.State = ConnectionState.Closed Then con1.Open()
        trans = con1.BeginTransaction
        Try
            Dim items As New DataTable
            ' The lines are loaded into a DataTable and the reader is closed before any other
            ' command runs, because a connection without MARS cannot run a second command while a
            ' reader is open.
            Dim c2 As New SqlCommand("select itemname,quantity,batchcode,category,subcategory from spares_sales_details where status=0 and purchaseno=@pno", con1, trans)
            c2.Parameters.Add("@pno", SqlDbType.VarChar, 300).Value = pno
            Dim dr As SqlDataReader = c2.ExecuteReader
            items.Load(dr)
            dr.Close()
            For j As Integer = 0 To items.Rows.Count - 1
                ' Arguments are passed as category (3), subcategory (4), item name (0), quantity
                ' (1) and batch code (2), an order different from the select list.
                sp.updatestock(items.Rows(j)(3), items.Rows(j)(4), items.Rows(j)(0), items.Rows(j)(1), items.Rows(j)(2), con1, trans)
            Next
            sp.deletepurchasemaster(pno, con1, trans)
            sp.updatepurchasedetails(pno, con1, trans)
            ' Ledger entries are keyed by "sse" plus the bill number; bill 105 gives "sse105".
            sp.deletesalesaccount("sse" & pno, con1, trans)
            ' The balance is read after deletesalesaccount inside the same transaction, so it sees
            ' the data with that sales entry already removed before it is written back to the
            ' debtor.
            Dim bal As Double = sun.getbalancesalesaccounts(txtDistributer.Text.Trim.ToUpper, "Debtor", con1, trans)
            sun.modifysundrydetailswithoutid("", txtDistributer.Text.Trim.ToUpper, bal, "Debtor", con1, trans)
            ' Val yields 0 for blank or non-numeric text, so the cash reversal is skipped when no
            ' paid amount was shown.
            If Val(txtmodpamt.Text.Trim) <> 0 Then
                cash.subtractcashinhand(com.fetch_companyTrans(con1, trans), Val(txtmodpamt.Text.Trim), con1, trans)
                cash.deletecashtrans(getcashid("sse" & pno), con1, trans)
            End If
            ' The bank balance is reduced only when txtcheque holds "nill" and an account number
            ' is present; deletetrans below runs in every case.
            If txtcheque.Text = "nill" And txtmodacno.Text <> "" Then
                bank.redusebankbalance1(txtmodacno.Text.Trim, Val(txtmodchamt.Text.Trim), con1, trans)
            End If
            ' Bank entries are looked up with the bill number uppercased, while the other "sse"
            ' keys use the number as typed.
            bank.deletetrans("sse" & pno.ToUpper, con1, trans)
            oe.deleteotherexpreport("sse" & pno, con1, trans)
            trans.Commit()
            con1.Close()
            MsgBox("Bill returned sucessfully", MsgBoxStyle.Information, "Return")
            ' After the commit, the refresh clears the form and the search box and reloads the
            ' screen.
            btnrefresh_Click(sender, e)
        Catch ex As Exception
            trans.Rollback()
            con1.Close()
            MsgBox("failed")
        End Try
    End Sub

    ' Item entry: category, subcategory, item (as SPARESPURCHASEENTRY).
    Private Sub cmbCategory_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbCategory.KeyDown
        ' Enter moves forward through the entry fields and Escape moves back; from the category,
        ' Escape returns to the state.
        If e.KeyCode = Keys.Enter Then
            cmbSubcategory.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cmbstate.Focus()
        End If
    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbCategory.SelectedIndexChanged
        LoadSubCategory()
    End Sub

    ''' <summary>
    ''' Typing a category clears the dependent subcategory and item name even before the lists are
    ''' reloaded.
    ''' </summary>
    Private Sub cmbCategory_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbCategory.TextChanged
        cmbSubcategory.Text = ""
        cmbItemname.Text = ""
    End Sub

    Private Sub cmbSubcategory_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbSubcategory.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbItemname.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cmbCategory.Focus()
        End If
    End Sub

    Private Sub cmbSubcategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSubcategory.SelectedIndexChanged
        loaditems()
    End Sub

    Private Sub cmbSubcategory_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSubcategory.TextChanged
        cmbItemname.Text = ""
    End Sub

    ''' <summary>
    ''' The state decides CGST/SGST or IGST for every line, so it cannot change while lines exist.
    ''' </summary>
    Private Sub cmbstate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbstate.Click
        ' The grid's last row is treated as the empty entry row, so the warning needs at least one
        ' real line besides it.
        If dgv.RowCount - 1 > 0 Then
            MsgBox("Please remove item details to change state")
            cmbstate.DroppedDown = False
        End If
    End Sub

    Private Sub txtFreight_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFreight.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Both checks run in order, so when both boxes are enabled, txtcamt ends up with the
            ' focus.
            If txtpaidamount.Enabled Then
                txtpaidamount.Focus()
            End If
            If txtcamt.Enabled Then
                txtcamt.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            txtdiscount.Focus()
        End If
    End Sub

    Private Sub txtFreight_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFreight.TextChanged
        changes()
    End Sub

    Private Sub txtTin_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtTin.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtgst.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtplace.Focus()
        End If
    End Sub

    Private Sub txtgst_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbstate.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtTin.Focus()
        End If
    End Sub

    Private Sub txtcgst_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtcgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtsgst.Enabled = True Then
                txtsgst.Focus()
            Else
                txtQuantity.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            txtup.Focus()
        End If
    End Sub

    Private Sub txtcgst_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtcgst.TextChanged
        ' When txttax is hidden, its value is kept as CGST plus SGST; 9 and 9 give 18, and a blank
        ' SGST counts as 0, so 9 and blank give 9.
        If Not txttax.Visible Then txttax.Text = Val(txtcgst.Text) + Val(txtsgst.Text)
    End Sub

    Private Sub txtsgst_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtsgst.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtQuantity.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtcgst.Focus()
        End If
    End Sub

    Private Sub txtsgst_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtsgst.TextChanged
        ' This mirrors the CGST handler, so editing either rate refreshes the hidden total.
        If Not txttax.Visible Then txttax.Text = Val(txtcgst.Text) + Val(txtsgst.Text)
    End Sub
End Class
