' Drives the machine purchase entry form's running totals, grid item removal, Enter/Escape focus
' movement and payment-mode selection. Edits to discount, freight, cheque amount and paid amount
' all call changes(), which rebuilds bill amount, grand total and balance from the text boxes. The
' payment radio buttons (rb1 to rb6) enable, disable and reset the bank, cheque and cash fields,
' clearing entered values only when flag is 0. The bank, branch and account combos cascade:
' choosing a bank loads its branches, a branch loads its accounts, and leaving the account box
' shows that account's balance. Several handlers close the form and show login when a SqlException
' escapes.
Imports System.Data.SqlClient
Partial Public Class machinepurchaseentryvbOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Discount, cheque amount, paid amount and freight edits all call changes(), so the totals
    ''' follow every keystroke.
    ''' </summary>
    Private Sub txtdiscount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdiscount.TextChanged
        changes()
    End Sub
    ''' <summary>
    ''' Bill amount is net tax + cess + total amount + freight − discount, and grand total adds the
    ''' old balance to that. Val reads only a leading number, so a blank or non-numeric box counts
    ''' as 0. Example: net tax 18, cess 0, total 100, freight 10, discount 8 gives bill 120; old
    ''' balance 50 gives grand total 170; cheque 0 and paid 100 leave a balance of 70. Exceptions
    ''' are swallowed, so half-typed input never raises.
    ''' </summary>
    Public Sub changes()
        Try
            txtBillAmt.Text = Val(txtNetTax.Text.Trim) + Val(txtcess.Text.Trim) + Val(txtTAmt.Text.Trim) + Val(txtFright.Text) - Val(txtdiscount.Text.Trim)
            txtGtotal.Text = Val(txtoldbalance.Text) + Val(txtNetTax.Text.Trim) + Val(txtcess.Text.Trim) + Val(txtTAmt.Text.Trim) + Val(txtFright.Text) - Val(txtdiscount.Text.Trim)
            ' Reads the grand total written on the line above, so these two lines must stay in
            ' this order.
            txtBAmt.Text = Val(txtGtotal.Text.Trim) - (Val(txtchamt.Text.Trim) + Val(txtPAmt.Text.Trim))
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtchamt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtchamt.TextChanged

        changes()
    End Sub
    Private Sub txtPAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPAmt.TextChanged

        changes()
    End Sub
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick

        Try
            ' The renumbering loop below stops at Count − 2, so the last grid row is not treated
            ' as an item; a count of 1 therefore means there are no item rows.
            If dgv.Rows.Count = 1 Then
                MsgBox("No rows to remove", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Invalid")
            Else
                If dgv.Columns(e.ColumnIndex).Name = "btnRemove" Then
                    ' A row with an empty third cell is ignored. A Nothing value makes ToString
                    ' throw NullReferenceException, which is swallowed below.
                    If dgv.CurrentRow.Cells(2).Value.ToString = "" Then
                        Exit Sub
                    End If
                    If MsgBox("Are you sure want to remove the item", MsgBoxStyle.YesNo, "Remove Item") = MsgBoxResult.Yes Then
                        txtTAmt.Text = Val(txtTAmt.Text) - Val(dgv.CurrentRow.Cells(5).Value)
                        txtNetAmt.Text = Val(txtNetAmt.Text) - Val(dgv.CurrentRow.Cells("colPrice").Value)
                        ' Assigning txtPAmt and clearing txtdiscount raises their TextChanged
                        ' handlers, which rerun changes() in the middle of this update.
                        txtPAmt.Text = 0
                        txtBAmt.Text = 0
                        txtNetTax.Text = Val(txtNetTax.Text.Trim) - dgv.CurrentRow.Cells(6).Value
                        txtdiscount.Clear()
                        txtGtotal.Clear()

                        txttcgst.Text = Val(txttcgst.Text) - dgv.CurrentRow.Cells("colcgstamtp").Value
                        txttsgst.Text = Val(txttsgst.Text) - dgv.CurrentRow.Cells("colsgstamtp").Value
                        txtGtotal.Text = Val(txtNetTax.Text.Trim) + Val(txtTAmt.Text.Trim) - Val(txtdiscount.Text.Trim)
                        dgv.Rows.Remove(dgv.CurrentRow)
                        ' Renumbers the serial column from 1 and skips the last row. Example:
                        ' three items plus the last row give Count 4, so ii runs 0..2 and the
                        ' cells get 1, 2, 3.
                        For ii As Integer = 0 To dgv.Rows.Count - 2
                            dgv.Rows(ii).Cells(1).Value = ii + 1
                        Next
                        Exit Sub
                    End If
                End If


            End If
        Catch ex As System.NullReferenceException
        Catch ex As InvalidOperationException
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub

    ''' <summary>
    ''' Enter moves to the modify button when it is enabled, otherwise to purchase. This is the last
    ''' step of the payment key chain.
    ''' </summary>
    Private Sub txtPAmt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPAmt.KeyDown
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

    Private Sub cbocompany_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Bank, cheque number, cheque amount, date and paid amount form an Enter-forward / Escape-back
    ''' chain of focus moves.
    ''' </summary>
    Private Sub txtbank_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbank.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcno.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtdiscount.Focus()
        End If
    End Sub

    Private Sub txtcno_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcno.KeyDown
        If e.KeyCode = Keys.Enter Then

            txtchamt.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            cboaccno.Focus()
        End If
    End Sub

    Private Sub txtchamt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtchamt.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter goes to the date picker only when the cheque-date picker can take focus, that
            ' is when it is visible and enabled. Otherwise it jumps straight to the paid amount.
            If dtpchdate.CanFocus() = True Then
                dtpcdate.Focus()
            Else
                txtPAmt.Focus()

            End If
        End If
        If e.KeyCode = Keys.Escape Then

            txtcno.Focus()
        End If
    End Sub

    Private Sub dtpchdate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpchdate.KeyDown
        If e.KeyCode = Keys.Enter Then

            txtPAmt.Focus()

        End If
        If e.KeyCode = Keys.Escape Then

            txtchamt.Focus()
        End If
    End Sub

    Private Sub txtdiscount_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtdiscount.KeyDown
        If e.KeyCode = Keys.Enter Then

            txtFright.Focus()

        End If
    End Sub
    Private Sub cbocompany_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then

            ' Clears and reloads the model list for the typed company before moving focus to the
            ' model box.
            cbomodel.Text = ""
            cbomodel.Items.Clear()
            autocompletemodel()
            cbomodel.Focus()
        End If
        If e.KeyCode = Keys.Tab Then
            txtdiscount.Focus()
        End If
    End Sub
    Private Sub cbomodel_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Enter Then

            txtSSlno.Focus()
        End If

        If e.KeyCode = Keys.Tab Then
            txtdiscount.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Several GotFocus handlers collapse ExpCtrl while chkIsNumeric is checked. txtPPrice's Escape
    ''' key expands it again.
    ''' </summary>
    Private Sub cbocompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocompany.GotFocus
        If chkIsNumeric.Checked = True Then
            ExpCtrl.Expanded = False
        End If
    End Sub

    Private Sub cbocompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocompany.SelectedIndexChanged
        Try
            ' Clearing the items first keeps models from the previous company out of the list that
            ' autocompletemodel rebuilds.
            cbomodel.Text = ""
            cbomodel.Items.Clear()
            autocompletemodel()

        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub

    Private Sub txtsearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsearch.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' Enter goes to the search button only for non-empty numeric text. Anything else is
            ' cleared and focus stays in the box.
            If Not (txtsearch.Text = "") And IsNumeric(txtsearch.Text.Trim) Then
                btnsearch.Focus()
            Else
                txtsearch.Clear()
                txtsearch.Focus()

            End If
        End If
    End Sub
    Private Sub cbomodel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbomodel.GotFocus
        If chkIsNumeric.Checked = True Then
            ExpCtrl.Expanded = False
        End If
    End Sub

    Private Sub cbomodel_KeyDown_2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbomodel.KeyDown
        If e.KeyCode = Keys.Enter Then

            chkIsNumeric.Focus()

        End If
        If e.KeyCode = Keys.Escape Then

            cbocompany.Focus()
        End If
    End Sub
    Private Sub btnAdd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.GotFocus
        If chkIsNumeric.Checked = True Then
            ExpCtrl.Expanded = False
        End If
    End Sub
    Private Sub btnAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAdd.KeyDown
        ' A plain D key, with no Control check, jumps to the discount box. cbocompany requires
        ' Ctrl+D for the same jump.
        If e.KeyCode = Keys.D Then
            txtdiscount.Focus()
        End If
        If e.KeyCode = Keys.Escape Then

            txtStax.Focus()
        End If


    End Sub

    Private Sub cbocompany_KeyDown_2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbocompany.KeyDown
        If e.KeyCode = Keys.Enter Then

            cbomodel.Focus()
        End If
        If e.Control AndAlso e.KeyCode = Keys.D Then
            txtdiscount.Focus()

        End If
        If e.KeyCode = Keys.Escape Then
            txtRemarks.Focus()
        End If
    End Sub

    Private Sub dtpchdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpchdate.ValueChanged
        Try
            ' Only the date parts are compared, so a cheque dated on the purchase day raises no
            ' warning.
            If dtpchdate.Value.Date < dtppDate.Value.Date Then
                MsgBox("Outdated cheque ! wish to continue", MsgBoxStyle.YesNo, "Machine purchase entry")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnPurchase_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnPurchase.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtPAmt.Focus()
        End If
    End Sub
    Private Sub rb1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then

            txtPAmt.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtdiscount.Focus()
        End If
    End Sub

    Private Sub cmbchoice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbchoice.SelectedIndexChanged
        Try
            Dim dtbl As New DataTable
            dtbl = op.selecttype(com.fetch_company())
            ' For "Local", the state and state code come from columns 7 and 8 of the first row of
            ' the company's type table. Any other choice reloads the full state list and leaves
            ' the state blank for the user to pick.
            If cmbchoice.Text = "Local" Then
                cmbstate.Text = dtbl.Rows(0).Item(7)
                txtst_code.Text = dtbl.Rows(0).Item(8)
            Else
                fetchstate()
                cmbstate.Text = ""

            End If
        Catch ex As SqlClient.SqlException
            Me.Close()
            login.Show()

        End Try
    End Sub
    ''' <summary>
    ''' Loads the active states into cmbstate after clearing it. If the first row's state is DBNull,
    ''' no states are added at all.
    ''' </summary>
    Public Function fetchstate()
        Dim dtbl As New DataTable
        dtbl = fetch_stateall()
        cmbstate.Items.Clear()

        If dtbl.Rows.Count > 0 Then
            If Not IsDBNull(dtbl.Rows(0).Item(0)) Then

                For i As Integer = 0 To dtbl.Rows.Count - 1
                    cmbstate.Items.Add(dtbl.Rows(i).Item(0))
                Next
            End If

        End If
    End Function
    ''' <summary>
    ''' Returns the distinct states whose status is 0. The connection is opened only if it is
    ''' closed. A SqlException is swallowed, so the caller gets whatever rows were filled, possibly
    ''' none.
    ''' </summary>
    Public Function fetch_stateall() As DataTable
        Dim dtbl As New DataTable
        Try
            Dim sdap As New SqlDataAdapter("select distinct(state) from  StateMaster where status=0", con.sqlcon())
            If con.sqlcon().State = ConnectionState.Closed Then
                con.sqlcon().Open()
            End If
            sdap.Fill(dtbl)
            con.sqlcon().Close()
        Catch ex As SqlException
        End Try
        Return dtbl

    End Function

    Private Sub txtFright_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFright.KeyDown
        If e.KeyCode = Keys.Enter Then

            rb1.Focus()
        ElseIf e.KeyCode = Keys.Escape Then


            txtdiscount.Focus()
        End If
    End Sub

    Private Sub txtFright_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFright.TextChanged
        changes()
    End Sub

    Private Sub cmbchoice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbchoice.KeyDown
        If e.KeyCode = Keys.Enter Then

            txtgst.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtRemarks.Focus()
        End If
    End Sub
    Private Sub cmbstate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbstate.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbocompany.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cmbchoice.Focus()
        End If
    End Sub

    Private Sub txtPPrice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPrice.GotFocus
        If chkIsNumeric.Checked = True Then
            ExpCtrl.Expanded = False
        End If
    End Sub
    Private Sub txtPPrice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When the tax box is visible, Enter moves there; otherwise it moves to the CGST
            ' percent box.
            If txttax.Visible = True Then
                txttax.Focus()
            Else
                txtcgstp.Focus()

            End If
        End If
        If e.KeyCode = Keys.Escape Then
            If chkIsNumeric.Checked = False Then
                txtSLNo.Focus()
            Else
                ExpCtrl.Expanded = True
                txtESlno.Focus()

            End If
        End If
    End Sub
    Private Sub txtSPrice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSPrice.GotFocus
        If chkIsNumeric.Checked = True Then
            ExpCtrl.Expanded = False
        End If
    End Sub
    Private Sub txtSPrice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSPrice.KeyDown
        If e.KeyCode = Keys.Enter Then

            If txtStax.Visible = True Then
                txtStax.Focus()
            Else
                txtcgst.Focus()

            End If

            ' Runs after either branch above, so focus always ends on btnAdd.
            btnAdd.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txttax.Focus()
        End If
    End Sub
    Private Sub txtStax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStax.GotFocus
        If chkIsNumeric.Checked = True Then
            ExpCtrl.Expanded = False
        End If
    End Sub
    Private Sub txtStax_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStax.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnAdd.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtSPrice.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Runs on the caller's connection and transaction. If several rows match, the last cashid read
    ''' is kept; if none match, Nothing is returned. The reader is closed before returning so the
    ''' caller can run further commands on the same connection.
    ''' </summary>
    Public Function getcashid(ByVal payid As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String
        Dim cmd As New SqlCommand("select cashid from cashtransactionhistory where  status=0 and payid=@payid", con1, trans)
        cmd.Parameters.Add("@payid", SqlDbType.VarChar, 200).Value = payid
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        Dim str As String
        While dr.Read

            str = dr(0)


        End While
        dr.Close()
        Return str
    End Function


    ''' <summary>
    ''' Runs on both check and uncheck because Checked is not tested. It puts the form in cash mode:
    ''' cheque number "nill", bank fields and the rb4 panel disabled, freight 0. The paid amount is
    ''' zeroed only when flag is 0.
    ''' </summary>
    Private Sub rb1_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        Dim statuscheck As Integer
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
        Try
            con1.Open()
            trans = con1.BeginTransaction
            ' statuscheck stays 0 if this transaction fails, so a database error is handled the
            ' same as a missing cash-in-hand entry.
            statuscheck = cash.cashstatuscheck(com.fetch_company(), con1, trans)
            trans.Commit()
            con1.Close()
        Catch ex As Exception
            trans.Rollback()
            con1.Close()
        End Try
        If statuscheck = 0 Then


            MsgBox("Please enter the cashinhand amount", MsgBoxStyle.Information, "cash in hand entry")
            txtPAmt.Enabled = False
        Else
            Dim dtbl As New DataTable
            dtbl = cash.getcashinhand(com.fetch_company())
            ' Math.Round rounds halves to even by default, so a balance of 1250.5 shows as 1250.
            txtcashbal.Text = Math.Round(dtbl.Rows(0).Item(0))

            txtPAmt.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Sets up cheque payment: the cheque number, amount and date are editable, and the paid amount
    ''' is forced to 0 and read-only. Bank, branch, account and cheque number are kept when flag is
    ''' nonzero, but the bank text is cleared again below either way.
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
            loadbankname_dupe()
            txtFright.Text = 0
        Else

        End If
    End Sub
    ''' <summary>
    ''' Clearing the list before refilling stops repeated selections from adding duplicate bank
    ''' names.
    ''' </summary>
    Public Sub loadbankname_dupe()
        Dim dtbl As New DataTable
        dtbl = bank.getbankname1_dupe()
        cbobank.Items.Clear()
        For i As Integer = 0 To dtbl.Rows.Count - 1
            cbobank.Items.Add(dtbl.Rows(i).Item(0))
        Next
    End Sub

    ''' <summary>
    ''' Works like rb2, except the cheque number is fixed at "nill" and disabled and the date picker
    ''' is off.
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
            loadbankname_dupe()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Opens the panel and checks rb5 by default. That raises rb5_CheckedChanged, which sees rb4 as
    ''' checked and sets up the cheque fields.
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
        loadbankname_dupe()

    End Sub

    ''' <summary>
    ''' Acts only while rb4 is checked. Checked sets up numbered cheque entry with an editable paid
    ''' amount; unchecked disables the bank, branch and account boxes.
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
    ''' The same as rb5 under rb4, except the cheque number is fixed at "nill" and the date is
    ''' disabled. Unchecking turns off every bank and cheque field.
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

    Private Sub cbobank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobank.SelectedIndexChanged
        txtcbal.Text = ""
        ' An empty bank name shows a prompt and keeps the branch box disabled. Otherwise the
        ' branches for that bank are loaded.
        If cbobank.Text = "" Then
            MsgBox("Please create the bank account", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            cbobranch.Enabled = False
        Else
            cbobranch.Enabled = True
            loadbranch_dupe()
        End If

    End Sub

    ''' <summary>
    ''' Choosing a branch enables the account box and loads the accounts for the chosen bank and
    ''' branch.
    ''' </summary>
    Private Sub cbobranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobranch.SelectedIndexChanged
        cboaccno.Enabled = True
        txtcbal.Text = ""
        loadaccno()
    End Sub
    Public Sub loadbranch_dupe()
        Dim dtbl As New DataTable

        dtbl = bank.getbranch_dupe(cbobank.Text)
        cbobranch.Items.Clear()
        For i As Integer = 0 To dtbl.Rows.Count - 1
            cbobranch.Items.Add(dtbl.Rows(i).Item(0))
        Next

    End Sub
    Public Sub loadaccno()

        Dim dtbl As New DataTable
        dtbl = bank.getaccno(cbobank.Text, cbobranch.Text)
        cboaccno.Items.Clear()
        For i As Integer = 0 To dtbl.Rows.Count - 1
            cboaccno.Items.Add(dtbl.Rows(i).Item(0))
        Next

    End Sub

    Private Sub cboaccno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboaccno.SelectedIndexChanged

        txtcbal.Text = ""
        txtcbal.Text = ""

        ' The balance returned here is not used; txtcbal is filled only when focus leaves the
        ' account box.
        bank.getbal_dupe(cbobank.Text, cbobranch.Text, cboaccno.Text)
    End Sub
    Private Sub cboaccno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboaccno.Leave

        txtcbal.Text = ""
        txtcbal.Text = ""
        Dim dtbl As New DataTable
        ' The bank, branch and account keys are trimmed and upper-cased. When no row comes back,
        ' reading Rows(0) throws IndexOutOfRangeException and the balance shows 0.
        dtbl = bank.getbal_dupe(cbobank.Text.Trim.ToUpper, cbobranch.Text.Trim.ToUpper, cboaccno.Text.Trim.ToUpper)
        Try
            txtcbal.Text = dtbl.Rows(0).Item(0)
        Catch ex As IndexOutOfRangeException
            txtcbal.Text = 0
        End Try

    End Sub
End Class
