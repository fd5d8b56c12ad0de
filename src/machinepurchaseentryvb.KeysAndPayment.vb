' Keeps the machine purchase form's bill totals current, switches the payment fields between the
' rb1 to rb6 modes, and moves focus with Enter and Escape. Any edit to discount, freight, txtchamt
' or paid amount calls changes(), which rebuilds bill amount, grand total and balance from the
' text boxes. Each payment-mode handler enables, clears or locks the bank and payment controls,
' and flag = 0 decides whether bank fields and paid amount are also reset. Bank, branch and
' account combos fill in that order, each list loaded from the selection before it. getcashid and
' generate_otherexp_Id run their queries on a connection and transaction the caller passes in.
Imports System.Data.SqlClient

Partial Public Class machinepurchaseentryvb
    Inherits System.Windows.Forms.Form

    Private Sub txtdiscount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdiscount.TextChanged
        Call changes()
    End Sub
    ''' <summary>
    ''' Val reads only the leading numeric part of each box and gives 0 for empty or non-numeric
    ''' text, so blank fields count as zero. Example: tax 18, total 100, freight 5, discount 3 gives
    ''' bill 120; with old balance 50 the grand total is 170; with txtchamt 100 and paid 20 the
    ''' balance is 50.
    ''' </summary>
    Sub changes()
        Try
            txtBillAmt.Text = Val(txtNetTax.Text.Trim) + Val(txtTAmt.Text.Trim) + Val(txtFright.Text) - Val(txtdiscount.Text.Trim)
            txtGtotal.Text = Val(txtoldbalance.Text) + Val(txtNetTax.Text.Trim) + Val(txtTAmt.Text.Trim) + Val(txtFright.Text) - Val(txtdiscount.Text.Trim)
            ' Balance is read back from txtGtotal, so the grand total must be written before this
            ' line runs.
            txtBAmt.Text = Val(txtGtotal.Text.Trim) - (Val(txtchamt.Text.Trim) + Val(txtPAmt.Text.Trim))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtchamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtchamt.TextChanged
        Call changes()
    End Sub

    ''' <summary>
    ''' Enter goes to the purchase button while modify is disabled, and to the modify button
    ''' otherwise.
    ''' </summary>
    Private Sub txtPAmt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPAmt.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnmodify.Enabled = False Then
                btnPurchase.Focus()
            Else
                btnmodify.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            dtpchdate.Focus()
        End If
    End Sub

    Private Sub txtPAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPAmt.TextChanged
        Call changes()
    End Sub

    ''' <summary>
    ''' Removes one grid line and backs its amounts out of the totals. The grid is treated as empty
    ''' at one row, and the renumber loop stops at Rows.Count - 2, so the last row is excluded in
    ''' both places.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            If dgv.Rows.Count = 1 Then
                MsgBox("No rows to remove", vbInformation, "Invalid")
                Exit Sub
            End If

            ' Only clicks in the btnRemove column act, and a row whose column 2 is blank is
            ' ignored.
            If dgv.Columns(e.ColumnIndex).Name = "btnRemove" Then
                If dgv.CurrentRow.Cells(2).Value.ToString = "" Then Exit Sub
                Dim c As Integer = 0
                If MsgBox("Are you sure want to remove the item", vbYesNo, "Remove Item") = MsgBoxResult.Yes Then

                    ' Cell 5 comes off the total amount, colPrice comes off the net amount and
                    ' cell 6 comes off the tax, all before the row is removed while CurrentRow
                    ' still points at it.
                    txtTAmt.Text = Val(txtTAmt.Text) - Val(dgv.CurrentRow.Cells(5).Value)
                    txtNetAmt.Text = Val(txtNetAmt.Text) - Val(dgv.CurrentRow.Cells("colPrice").Value)


                    ' Each Text change here fires its TextChanged handler, so changes() reruns
                    ' several times during the removal.
                    txtPAmt.Text = 0
                    txtBAmt.Text = 0
                    txtNetTax.Text = Val(txtNetTax.Text.Trim) - dgv.CurrentRow.Cells(6).Value

                    ' Clearing the discount also runs changes(). The next assignment then sets the
                    ' grand total from tax plus total alone, with discount now 0.
                    txtdiscount.Clear()
                    txtGtotal.Clear()

                    txtGtotal.Text = Val(txtNetTax.Text.Trim) + Val(txtTAmt.Text.Trim) - Val(txtdiscount.Text.Trim)

                    dgv.Rows.Remove(dgv.CurrentRow)
                    ' Renumbers column 1 as 1, 2, 3 and so on after the removal, so the serials
                    ' have no gap. For example, removing row 2 of 4 relabels the old row 3 as 2.
                    For c = 0 To dgv.Rows.Count - 2
                        dgv.Rows.Item(c).Cells(1).Value = c + 1
                    Next
                End If
            End If
        Catch nu As NullReferenceException
        Catch i As InvalidOperationException
        Catch ex As SqlClient.SqlException
            ' A database error closes the form and returns to the login form. Null-reference and
            ' invalid-operation errors are dropped silently.
            Me.Close()
            login.Show()
        End Try

    End Sub

    Private Sub cbocompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Enter moves forward to txtcno and Escape moves back to discount.
    ''' </summary>
    Private Sub txtbank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbank.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcno.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtdiscount.Focus()
        End If
    End Sub

    Private Sub txtcno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcno.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtchamt.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            cboaccno.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter goes to dtpcdate when dtpchdate can take focus, and to paid amount otherwise. Escape
    ''' returns to txtcno.
    ''' </summary>
    Private Sub txtchamt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtchamt.KeyDown
        If e.KeyCode = Keys.Enter Then
            If dtpchdate.CanFocus = True Then
                dtpcdate.Focus()
            Else
                txtPAmt.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            txtcno.Focus()
        End If
    End Sub

    Private Sub dtpchdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpchdate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPAmt.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtchamt.Focus()
        End If
    End Sub

    Private Sub txtdiscount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtdiscount.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtFright.Focus()
        End If
    End Sub
    Private Sub cbocompany_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            cbomodel.Text = ""
            cbomodel.Items.Clear()
            autocompletemodel()
            cbomodel.Focus()
        End If
        If e.KeyCode = Keys.Tab Then
            txtdiscount.Focus()
        End If
    End Sub

    Private Sub cbomodel_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtQty.Focus()
        End If
        If e.KeyCode = Keys.Tab Then
            txtdiscount.Focus()
        End If
    End Sub

    Private Sub cbocompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocompany.GotFocus
    End Sub

    ''' <summary>
    ''' A new company empties the model combo and refills it through autocompletemodel(). A
    ''' SqlException sends the user back to login.
    ''' </summary>
    Private Sub cbocompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocompany.SelectedIndexChanged
        Try

            cbomodel.Text = ""
            cbomodel.Items.Clear()
            autocompletemodel()
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Enter is accepted only for non-empty numeric text and moves to the search button. Any other
    ''' text is cleared and focus stays in the box. The And operator evaluates both tests every
    ''' time.
    ''' </summary>
    Private Sub txtsearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtsearch.Text <> "" And IsNumeric(txtsearch.Text.Trim) Then
                btnsearch.Focus()
            Else
                txtsearch.Clear()
                txtsearch.Focus()
            End If

        End If
    End Sub

    Private Sub cbomodel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbomodel.GotFocus
    End Sub

    Private Sub cbomodel_KeyDown_2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbomodel.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtQty.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            cbocompany.Focus()
        End If
    End Sub
    Private Sub btnAdd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.GotFocus
    End Sub

    ''' <summary>
    ''' A plain D key, with no modifier check, jumps to discount. Escape goes back to txtStax.
    ''' </summary>
    Private Sub btnAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAdd.KeyDown
        If e.KeyCode = Keys.D Then
            txtdiscount.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtStax.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Here the discount jump needs Ctrl+D, unlike btnAdd where D alone works. Escape goes back to
    ''' txtRemarks.
    ''' </summary>
    Private Sub cbocompany_KeyDown_2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbocompany.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbomodel.Focus()
        End If
        If e.Control = True And e.KeyCode = Keys.D Then
            txtdiscount.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtRemarks.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Warns when the chosen date is earlier than the purchase date. The picked date stays the same
    ''' whichever button is pressed.
    ''' </summary>
    Private Sub dtpchdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpchdate.ValueChanged
        Try
            If dtpchdate.Value.Date < dtppDate.Value.Date Then
                MsgBox("Outdated cheque ! wish to continue", MsgBoxStyle.YesNo, "Machine purchase entry")
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnPurchase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnPurchase.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtPAmt.Focus()
        End If
    End Sub

    Private Sub rb1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtPAmt.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtdiscount.Focus()
        End If
    End Sub

    ''' <summary>
    ''' For "Local", the state is the first cell of the first row returned for the current company,
    ''' and the combo is locked. Any other choice unlocks the combo, blanks it and refills its items
    ''' from loadstate().
    ''' </summary>
    Private Sub cmbchoice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbchoice.SelectedIndexChanged
        Try
            Dim localstate As New DataTable
            localstate = op.selecttype(com.fetch_company())

            If cmbchoice.Text = "Local" Then
                cmbstate.Text = localstate.Rows(0).Item(0)
                cmbstate.Enabled = False
            Else
                cmbstate.Enabled = True
                cmbstate.Text = ""
                Dim c As Integer
                Dim list As New ArrayList
                list = loadstate()
                cmbstate.Items.Clear()
                For c = 0 To list.Count - 1
                    cmbstate.Items.Add(list(c))
                Next
            End If
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Both checks run in turn. If txtPAmt and txtchamt are both enabled, txtchamt takes focus last
    ''' and keeps it.
    ''' </summary>
    Private Sub txtFright_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFright.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtPAmt.Enabled = True Then
                txtPAmt.Focus()
            End If
            If txtchamt.Enabled = True Then
                txtchamt.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            txtdiscount.Focus()
        End If
    End Sub

    Private Sub txtFright_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFright.TextChanged
        Call changes()
    End Sub

    ''' <summary>
    ''' Enter skips cmbstate when it is disabled, which is the "Local" case above, and goes straight
    ''' to the company combo.
    ''' </summary>
    Private Sub cmbchoice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbchoice.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmbstate.Enabled = False Then
                cbocompany.Focus()
            Else
                cmbstate.Focus()
            End If

        End If
        If e.KeyCode = Keys.Escape Then
            txtRemarks.Focus()
        End If
    End Sub

    Private Sub cmbstate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            cbocompany.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            cmbchoice.Focus()
        End If
    End Sub


    Private Sub txtPPrice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPrice.GotFocus
    End Sub
    ''' <summary>
    ''' Enter moves forward to txttax and Escape moves back to txtQty.
    ''' </summary>
    Private Sub txtPPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            txttax.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtQty.Focus()

        End If
    End Sub

    Private Sub txtSPrice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSPrice.GotFocus
    End Sub
    Private Sub txtSPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtStax.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txttax.Focus()
        End If
    End Sub

    Private Sub txtStax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStax.GotFocus
    End Sub

    ''' <summary>
    ''' Enter goes to the add button and Escape goes back to the selling price.
    ''' </summary>
    Private Sub txtStax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStax.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnAdd.Focus()

        End If
        If e.KeyCode = Keys.Escape Then
            txtSPrice.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Reads cashid for payid from rows with status = 0, inside the caller's open transaction. With
    ''' several matches the loop keeps the last one read. With none, the function returns Nothing
    ''' because str is never assigned.
    ''' </summary>
    Function getcashid(ByVal payid As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String
        Dim str As String
        Dim cmd As New SqlCommand("select cashid from cashtransactionhistory where  status=0 and payid=@payid", con1, trans)
        cmd.Parameters.Add("@payid", SqlDbType.VarChar, 200).Value = payid
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            str = dr.Item(0)
        End While
        dr.Close()
        Return str
    End Function
    ''' <summary>
    ''' Runs on both checking and unchecking, since no Checked test is made. It resets the txtcno
    ''' and txtchamt fields to "nill" and 0, disables the bank controls and collapses
    ''' ExpandablePanel1. Setting txtchamt and freight to 0 reruns changes().
    ''' </summary>
    Private Sub rb1_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        If flag = 0 Then
            txtPAmt.Text = 0
        End If
        cbobank.Text = ""
        txtcno.Clear()
        txtchamt.Clear()
        txtcno.Text = "nill"
        cbobank.Text = ""
        cbobranch.Text = ""
        cboaccno.Text = ""
        txtcno.Enabled = False
        txtPAmt.ReadOnly = False
        cbobank.Enabled = False
        txtchamt.Text = 0
        txtchamt.Enabled = False
        txtFright.Text = 0
        rb5.Checked = False
        rb6.Checked = False
        ExpandablePanel1.Expanded = False
        ExpandablePanel1.Enabled = False
        cbobank.Enabled = False
        cbobranch.Enabled = False
        cboaccno.Enabled = False
        dtpcdate.Enabled = False

        Dim cp As Integer
        ' The status check runs inside its own short transaction on con1. The transaction is
        ' committed and the connection closed before any message box opens. On any error it rolls
        ' back and cp stays 0.
        Try
            con1.Open()
            trans = con1.BeginTransaction
            cp = cash.cashstatuscheck(com.fetch_company, con1, trans)
            trans.Commit()
            con1.Close()
        Catch ex As Exception
            trans.Rollback()
            con1.Close()
        End Try
        ' A zero result blocks cash payment until a cash-in-hand amount exists. Otherwise the
        ' balance is the first cell of getcashinhand, rounded to a whole number. Math.Round uses
        ' banker's rounding by default, so 2.5 shows as 2 and 3.5 as 4.
        If cp = 0 Then
            MsgBox("Please enter the cashinhand amount", MsgBoxStyle.Information, "cash in hand entry")
            txtPAmt.Enabled = False
        Else
            Dim cif As New DataTable
            cif = cash.getcashinhand(com.fetch_company)
            txtcashbal.Text = Math.Round(cif.Rows(0).Item(0))
            txtPAmt.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Acts only on checking. It enables txtcno, txtchamt and dtpcdate, locks paid amount at 0,
    ''' collapses the panel, clears rb5 and rb6, and loads the bank list. When flag = 0, the bank,
    ''' branch and account texts are also blanked first.
    ''' </summary>
    Private Sub rb2_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged

        If rb2.Checked = True Then
            cbobank.Enabled = True
            If flag = 0 Then
                txtcno.Text = ""
                cbobank.Text = ""
                cbobranch.Text = ""
                cboaccno.Text = ""
                txtPAmt.Text = 0
            End If
            txtcno.Enabled = True
            txtchamt.Enabled = True
            txtPAmt.Text = 0
            txtPAmt.ReadOnly = True
            txtchamt.Clear()
            cbobank.Text = ""
            cbobank.Focus()
            rb5.Checked = False
            rb6.Checked = False
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            dtpcdate.Enabled = True
            Call loadbankname_dupe()
            txtFright.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Replaces cbobank's items with the first column of every row from getbankname1_dupe. An empty
    ''' table leaves the combo with no items.
    ''' </summary>
    Sub loadbankname_dupe()
        Dim cb As New DataTable
        cb = bank.getbankname1_dupe()
        cbobank.Items.Clear()
        Dim c As Integer
        For c = 0 To cb.Rows.Count - 1
            cbobank.Items.Add(cb.Rows(c).Item(0))
        Next
    End Sub

    ''' <summary>
    ''' Like rb2, but txtcno is fixed to "nill" and disabled, and dtpcdate is disabled. Only
    ''' txtchamt is left for entry, and paid amount stays read-only at 0.
    ''' </summary>
    Private Sub rb3_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        If rb3.Checked = True Then
            txtcno.Text = "nill"
            If flag = 0 Then
                cbobank.Text = ""
                cbobranch.Text = ""
                cboaccno.Text = ""
                txtPAmt.Text = 0
            End If
            txtcno.Enabled = False
            txtchamt.Enabled = True
            cbobank.Enabled = True
            txtPAmt.Text = 0
            txtPAmt.ReadOnly = True
            txtchamt.Clear()
            cbobank.Focus()
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            rb5.Checked = False
            rb6.Checked = False
            txtFright.Text = 0
            dtpcdate.Enabled = False
            cbobank.Enabled = True
            Call loadbankname_dupe()
        End If
    End Sub

    ''' <summary>
    ''' Enables and expands ExpandablePanel1 and checks rb5. That fires rb5_CheckedChanged, which
    ''' finds rb4 already checked and runs its own setup. The handler also runs when rb4 is
    ''' unchecked, because no Checked test is made.
    ''' </summary>
    Private Sub rb4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb4.CheckedChanged
        cbobank.Text = ""
        txtcno.Clear()
        txtchamt.Clear()
        txtPAmt.Enabled = True
        ExpandablePanel1.Enabled = True
        ExpandablePanel1.Expanded = True
        cbobank.Enabled = True
        cbobranch.Enabled = True
        rb5.Checked = True
        cboaccno.Enabled = True
        Call loadbankname_dupe()
    End Sub

    ''' <summary>
    ''' Acts only while rb4 is checked. Checking rb5 enables txtcno, txtchamt and dtpcdate with paid
    ''' amount editable. Unchecking it disables the bank, branch, account and txtcno controls but
    ''' leaves txtchamt enabled.
    ''' </summary>
    Private Sub rb5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb5.CheckedChanged
        If rb4.Checked = True Then
            If rb5.Checked = True Then
                If flag = 0 Then
                    cbobank.Text = ""
                    cbobranch.Text = ""
                    cboaccno.Text = ""
                    txtcno.Clear()
                    txtPAmt.Text = 0
                End If
                txtchamt.Clear()
                cbobank.Enabled = True
                txtcno.Enabled = True
                txtPAmt.ReadOnly = False
                txtchamt.Enabled = True
                cbobank.Enabled = True
                cbobank.Focus()
                dtpcdate.Enabled = True
            Else
                cbobank.Enabled = False
                txtcno.Enabled = False
                txtchamt.Enabled = True
                cbobank.Enabled = False
                cbobranch.Enabled = False
                cboaccno.Enabled = False

            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Also acts only while rb4 is checked. Checking rb6 sets txtcno to "nill", disables it and
    ''' dtpcdate, and keeps paid amount editable. Unchecking it disables txtchamt too, unlike rb5.
    ''' </summary>
    Private Sub rb6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb6.CheckedChanged

        If rb4.Checked = True Then
            If rb6.Checked = True Then
                cbobank.Text = ""
                cbobank.Focus()
                txtcno.Clear()
                txtchamt.Clear()
                cbobank.Enabled = True
                cbobank.Focus()
                txtcno.Text = "nill"
                If flag = 0 Then
                    cbobank.Text = ""
                    cbobranch.Text = ""
                    cboaccno.Text = ""
                    txtPAmt.Text = 0
                End If
                txtcno.Enabled = False
                txtchamt.Enabled = True
                txtPAmt.ReadOnly = False
                dtpcdate.Enabled = False
            Else
                cbobranch.Enabled = False
                cboaccno.Enabled = False
                cbobank.Enabled = False
                txtcno.Enabled = False
                txtchamt.Enabled = False

            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Clearing txtcbal on every change means a balance is never shown for a bank it was not read
    ''' for. An empty bank text shows a prompt and keeps branch disabled.
    ''' </summary>
    Private Sub cbobank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobank.SelectedIndexChanged
        txtcbal.Text = ""
        If cbobank.Text = "" Then
            MsgBox("Please create the bank account", MsgBoxStyle.Information)
            cbobranch.Enabled = False
        Else
            cbobranch.Enabled = True
            loadbranch_dupe()
        End If

    End Sub

    ''' <summary>
    ''' A branch choice unlocks the account combo and loads the accounts for this bank and branch.
    ''' </summary>
    Private Sub cbobranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobranch.SelectedIndexChanged
        cboaccno.Enabled = True
        txtcbal.Text = ""
        loadaccno()
    End Sub

    ''' <summary>
    ''' The box is filled from getbal_dupe in cboaccno_Leave. The table returned by this call is not
    ''' kept.
    ''' </summary>
    Private Sub cboaccno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboaccno.SelectedIndexChanged
        txtcbal.Text = ""
        txtcbal.Text = ""
        Call bank.getbal_dupe(cbobank.Text, cbobranch.Text, cboaccno.Text)
    End Sub
    ''' <summary>
    ''' Fills cbobranch from the first column of the branches returned for the current bank text.
    ''' </summary>
    Sub loadbranch_dupe()
        Dim cb As New DataTable
        cb = bank.getbranch_dupe(cbobank.Text)
        cbobranch.Items.Clear()
        Dim c As Integer
        For c = 0 To cb.Rows.Count - 1
            cbobranch.Items.Add(cb.Rows(c).Item(0))
        Next
    End Sub
    ''' <summary>
    ''' Fills cboaccno from the first column of the rows matching both the bank and branch texts.
    ''' </summary>
    Sub loadaccno()
        Dim cb As New DataTable
        cb = bank.getaccno(cbobank.Text, cbobranch.Text)
        cboaccno.Items.Clear()
        Dim c As Integer
        For c = 0 To cb.Rows.Count - 1
            cboaccno.Items.Add(cb.Rows(c).Item(0))
        Next
    End Sub

    ''' <summary>
    ''' Looks up the balance with trimmed, upper-cased bank, branch and account texts. When no row
    ''' matches, reading row 0 raises IndexOutOfRangeException and the balance shows 0.
    ''' </summary>
    Private Sub cboaccno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboaccno.Leave
        txtcbal.Text = ""
        txtcbal.Text = ""
        Dim bal As New DataTable
        bal = bank.getbal_dupe(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper)
        Try
            txtcbal.Text = bal.Rows(0).Item(0)
        Catch ex As IndexOutOfRangeException
            txtcbal.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Next serial for other_expenses rows of type 'Purchase', read inside the caller's
    ''' transaction. MAX over no rows gives NULL, which arrives as DBNull, so the first id is "1".
    ''' If the maximum is 41, CStr gives "41", and "41" + 1 is evaluated numerically as 42, so the
    ''' result is "42".
    ''' </summary>
    Function generate_otherexp_Id(ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String
        Dim cmd3 As SqlCommand
        Dim count As String

        cmd3 = New SqlCommand("select max(slno) from other_expenses where type='Purchase'", con1, trans)
        Dim obje As Object
        obje = cmd3.ExecuteScalar
        If obje Is System.DBNull.Value Then
            count = 1
        Else
            Dim values As String
            values = CStr(obje)
            count = values + 1
        End If
        Dim cus_id As String
        cus_id = count.ToString
        Return cus_id
    End Function
    ''' <summary>
    ''' Enter unlocks and focuses the branch combo. Escape keeps focus on the bank combo.
    ''' </summary>
    Private Sub cbobank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbobank.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbobranch.Enabled = True
            cbobranch.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cbobank.Focus()
        End If
    End Sub

    Private Sub cbobranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbobranch.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboaccno.Enabled = True
            cboaccno.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cbobranch.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both tests run. rb2 or rb5 leads to txtcno, and rb3 or rb6 leads to txtchamt. If a condition
    ''' from each pair is true, txtchamt ends with focus. Each target box is enabled and cleared
    ''' before it is focused.
    ''' </summary>
    Private Sub cboaccno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboaccno.KeyDown
        If e.KeyCode = Keys.Enter Then

            If rb2.Checked = True Or rb5.Checked = True Then
                txtcno.Enabled = True
                txtcno.Clear()

                txtcno.Focus()

            End If
            If rb3.Checked = True Or rb6.Checked = True Then
                txtchamt.Enabled = True
                txtchamt.Clear()
                txtchamt.Focus()
            End If

        End If
        If e.KeyCode = Keys.Escape Then
            cboaccno.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to paid amount and Escape moves back to txtchamt.
    ''' </summary>
    Private Sub dtpcdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpcdate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPAmt.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtchamt.Focus()
        End If
    End Sub

End Class
