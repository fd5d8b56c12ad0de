' Event handlers for a payment entry form, working against the accounts tables. Changing the date
' range or the party name in cbosuper reloads the grid through fetchdetails. Clicking a grid row's
' select cell loads an existing payment back into the entry fields for modification. The radio
' buttons rb1 to rb6 switch payment modes by enabling or disabling the cash, cheque and bank
' fields. changes() recomputes the balance from the amount boxes. Most handlers close the form and
' show login on a SqlException, and the handlers share the connections con.dupcon and con1 and the
' transaction variable trans.
Imports System.Data
Imports System.Data.SqlClient
Imports evleto.connection
Imports System.Math
Partial Public Class purchaseaccountsOld
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Changing either end of the date range reruns fetchdetails. A SqlException closes this form
    ''' and shows login instead, and the other handlers here follow the same pattern.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Try
            fetchdetails()
        Catch ex As Data.SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        Try
            fetchdetails()
        Catch ex As Data.SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub txtsuper_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        clear()
    End Sub
    ''' <summary>
    ''' Full reset, including the party name. It re-enables Pay, makes visible again the grand total
    ''' and balance controls that a grid selection hides, and takes a fresh id from op.gen_id into
    ''' lblid. Setting rb1 raises its CheckedChanged handler only if rb1 was not already checked,
    ''' and that handler queries the cash balance.
    ''' </summary>
    Sub clear()
        cbosuper.Clear()
        dgv.Rows.Clear()
        dtpPaydate.Text = Today
        txtGtotal.Clear()
        txtPAmt.Clear()
        txtamt.Clear()
        txtcno.Clear()
        dtpchdate.Value = Today
        txtBAmt.Clear()
        rb1.Checked = True
        btnPay.Enabled = True
        txtGtotal.Visible = True
        txttotalamt.Clear()
        txtpaidamt.Clear()
        txtBalance.Clear()
        Label19.Visible = True
        Label12.Visible = True
        txtBAmt.Visible = True
        GroupBox5.Visible = True
        lblid.Text = op.gen_id()
        cbosuper.Enabled = True
    End Sub
    ''' <summary>
    ''' Lighter reset that keeps cbosuper and lblid and re-enables GroupBox5, so another payment can
    ''' be keyed for the same party.
    ''' </summary>
    Sub clear1()

        GroupBox5.Enabled = True
        dgv.Rows.Clear()
        dtpPaydate.Text = Today
        txtGtotal.Clear()
        txtPAmt.Clear()
        txtBAmt.Clear()
        txtamt.Clear()
        txtcno.Clear()
        dtpchdate.Value = Today
        rb1.Checked = True

    End Sub

    Private Sub cbosuper_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            fetchdetails()
        Catch ex As Data.SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the party box first checks that the name exists. The name is matched trimmed and
    ''' upper-cased. With an empty Trn_Type the check covers only purchaseaccounts rows with status
    ''' 0 and typ 0. Otherwise it covers a union of salesaccounts and purchaseaccounts rows with
    ''' status 0 and typ 1.
    ''' </summary>
    Private Sub cbosuper_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbosuper.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trn_Type = "" Then
                Dim cmd As New SqlCommand("select * from purchaseaccounts where distributer=@distributer and status=0 and typ=0", con.dupcon)
                cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 550).Value = cbosuper.Text.Trim.ToUpper
                If con.dupcon.State = ConnectionState.Closed Then
                    con.dupcon.Open()
                End If
                Dim dr As SqlDataReader = cmd.ExecuteReader
                ' Only existence is needed, so HasRows is read and the reader and the shared
                ' dupcon are closed before fetchdetails runs its own queries.
                Dim found As Boolean = dr.HasRows
                dr.Close()
                con.dupcon.Close()
                If found Then

                    fetchdetails()
                Else
                    MsgBox("Such records does not exist")
                End If
                txtPAmt.Focus()
            Else

                Dim cmd As New SqlCommand("SELECT Distributer FROM (SELECT Distributer, status, typ FROM salesaccounts  WHERE (status = 0) AND (typ = 1)  UNION ALL  SELECT Distributer, status, typ  FROM purchaseaccounts  WHERE  (status = 0) AND (typ = 1)) AS t where distributer=@distributer ", con.dupcon)

                cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 550).Value = cbosuper.Text.Trim.ToUpper
                If con.dupcon.State = ConnectionState.Closed Then
                    con.dupcon.Open()
                End If
                Dim dr As SqlDataReader = cmd.ExecuteReader
                Dim found As Boolean = dr.HasRows
                dr.Close()
                con.dupcon.Close()
                If found Then
                    IsDebtor()
                    fetchdetails()
                    txtRctAmt.Text = GetRctAmount()
                Else
                    MsgBox("Such records does not exist")
                End If
                dr.Close()
                txtPAmt.Focus()
            End If
            ' This block runs whether or not the name was found. With a transaction type and
            ' CheckIsDebtor true, balance and grand total both become actual amount plus paid
            ' amount: for example, 1000 and 200 give 1200, since Val treats text as numbers.
            If Trn_Type <> "" Then
                txtRctAmt.Text = GetRctAmount()
                lblRctAmt.Visible = True
                txtRctAmt.Visible = True
                If CheckIsDebtor = True Then
                    txttotalamt.Text = GetActualAmt()
                    txtBalance.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                    txtGtotal.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                End If
            Else

                ' Without a transaction type the receipt amount is forced to "0.00" and hidden, so
                ' it adds nothing in changes().
                txtRctAmt.Text = "0.00"
                lblRctAmt.Visible = False
                txtRctAmt.Visible = False

            End If


        End If

    End Sub

    ''' <summary>
    ''' Re-enables the locked groups, clears everything and reruns the form's load routine as if the
    ''' form had just opened.
    ''' </summary>
    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        Try
            GroupBox1.Enabled = True
            GroupBox5.Enabled = True
            cbosuper.Enabled = True
            clear()
            purchaseaccounts_Load(sender, e)
        Catch ex As Data.SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Only clicks on the colselect column act, and rows whose colselect value is empty are
    ''' ignored. Rows can be edited only when column 2 holds "0"; any other row gets "Cannot be
    ''' modified".
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            If dgv.Columns(e.ColumnIndex).Name = "colselect" Then
                If dgv.CurrentRow.Cells("colselect").Value = "" Then
                    Exit Sub
                End If

                Dim status As String
                Dim cheque As String
                If dgv.CurrentRow.Cells.Item(2).Value.ToString = "0" Then
                    lblno.Text = dgv.CurrentRow.Cells.Item(11).Value
                    cheque = (dgv.CurrentRow.Cells(5).Value)
                    status = (dgv.CurrentRow.Cells("colCheckstate").Value)
                    ' The column 5 text picks the payment mode radio. For "Both", colCheckstate
                    ' "True" selects rb5 and anything else selects rb6. Each radio's
                    ' CheckedChanged handler clears the amount and cheque boxes, so the row values
                    ' are written only after the mode is set.
                    If cheque = "Cash" Then
                        rb1.Checked = True

                    End If
                    If cheque = "Checque thru bank" Then
                        rb2.Checked = True
                    End If
                    If cheque = "Cash thru bank" Then
                        rb3.Checked = True
                    End If
                    If cheque = "Both" Then
                        rb4.Checked = True
                        If status = "True" Then
                            rb5.Checked = True
                        Else
                            rb6.Checked = True
                        End If

                    End If

                    dtpPaydate.Focus()
                    lblid.Text = (dgv.CurrentRow.Cells("colpid").Value)
                    txtbank.Text = dgv.CurrentRow.Cells("colbank").Value
                    ' Columns are read by position: 7 is the cheque number, 8 the cheque amount, 9
                    ' the cheque date, 10 the paid amount and 11 the number shown in lblno. The
                    ' amounts are rounded to 2 places and also copied into the txtmod boxes,
                    ' keeping the loaded values beside the editable ones.
                    txtcno.Text = (dgv.CurrentRow.Cells(7).Value)
                    txtcheque.Text = (dgv.CurrentRow.Cells(7).Value)
                    txtamt.Text = Round(dgv.CurrentRow.Cells(8).Value, 2)
                    txtmodchamt.Text = Round(dgv.CurrentRow.Cells(8).Value, 2)
                    dtpchdate.Text = dgv.CurrentRow.Cells(9).Value
                    dtpPaydate.Text = dgv.CurrentRow.Cells("colPaydate").Value
                    txtPAmt.Text = Round(dgv.CurrentRow.Cells(10).Value, 2)
                    txtmodpamt.Text = Round(dgv.CurrentRow.Cells(10).Value, 2)
                    lblno.Text = (dgv.CurrentRow.Cells(11).Value)
                    txtbranch.Text = dgv.CurrentRow.Cells("colBranch").Value
                    txtmodacno.Text = dgv.CurrentRow.Cells("colAccno").Value
                    txtaccno.Text = dgv.CurrentRow.Cells("colAccno").Value
                    ' With Pay disabled and Modify enabled, Enter in txtPAmt moves to Modify. The
                    ' grand total and balance controls stay hidden while a row is being edited.
                    btnPay.Enabled = False
                    btnmodify.Enabled = True
                    txtGtotal.Visible = False
                    Label19.Visible = False
                    Label12.Visible = False
                    txtBAmt.Visible = False

                    Dim res As String
                    ' The cheque is looked up by bank, branch, account number and cheque number. A
                    ' "True" result locks the cheque fields and GroupBox5. Modify is then disabled
                    ' only in rb2 (cheque) mode and stays enabled in the other modes.
                    res = getchequestatussearch(dgv.CurrentRow.Cells("colbank").Value, dgv.CurrentRow.Cells("colBranch").Value, dgv.CurrentRow.Cells("colAccno").Value, txtcno.Text.Trim)

                    If res = "True" Then
                        MsgBox("Passed cheque amount can't be modified!")
                        txtamt.Enabled = False
                        txtcno.Enabled = False
                        txtbank.Enabled = False
                        txtbranch.Enabled = False
                        txtaccno.Enabled = False
                        GroupBox5.Enabled = False
                        If rb2.Checked Then
                            btnmodify.Enabled = False
                        Else
                            btnmodify.Enabled = True
                        End If



                    End If
                Else
                    MsgBox("Cannot be modified")

                    Exit Sub
                End If


            End If
        Catch ex As Data.SqlClient.SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub


    Private Sub txtamt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        changes()
    End Sub
    ''' <summary>
    ''' Balance = grand total − (cash paid + cheque amount) + receipt amount: 1000, 300, 200 and 50
    ''' give 550. Only when Trn_Type is set and CheckIsDebtor is true are the payments added and the
    ''' receipt subtracted, giving 1000 + 500 − 50 = 1450. Val turns empty text into 0, and any
    ''' exception is swallowed, leaving the last balance in place.
    ''' </summary>
    Sub changes()
        Try

        If Trn_Type = "" Then
            txtBAmt.Text = Val(txtGtotal.Text.Trim()) - (Val(txtPAmt.Text.Trim().Trim) + Val(txtamt.Text.Trim())) + Val(txtRctAmt.Text)
        Else


            If CheckIsDebtor = True Then
                txtBAmt.Text = Val(txtGtotal.Text.Trim()) + (Val(txtPAmt.Text.Trim().Trim) + Val(txtamt.Text.Trim())) - Val(txtRctAmt.Text)
            Else
                txtBAmt.Text = Val(txtGtotal.Text.Trim()) - (Val(txtPAmt.Text.Trim().Trim) + Val(txtamt.Text.Trim())) + Val(txtRctAmt.Text)
            End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Every edit of the cash amount recomputes the balance.
    ''' </summary>
    Private Sub txtPAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPAmt.TextChanged
        changes()

    End Sub

    ''' <summary>
    ''' Enter moves forward through cheque number, cheque amount, cheque date and cash amount, and
    ''' Escape moves back one field.
    ''' </summary>
    Private Sub txtcno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcno.KeyDown
        If e.KeyCode = Keys.Enter Then txtamt.Focus()
        If e.KeyCode = Keys.Escape Then txtbank.Focus()
    End Sub

    Private Sub txtamt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then dtpchdate.Focus()
        If e.KeyCode = Keys.Escape Then txtcno.Focus()
    End Sub

    Private Sub dtpchdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpchdate.KeyDown
        If e.KeyCode = Keys.Enter Then txtPAmt.Focus()
        If e.KeyCode = Keys.Escape Then txtamt.Focus()
    End Sub

    ''' <summary>
    ''' Enter goes to whichever of Pay or Modify is enabled, which depends on whether a grid row was
    ''' loaded.
    ''' </summary>
    Private Sub txtPAmt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPAmt.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnPay.Enabled Then
                btnPay.Focus()
            Else
                btnmodify.Focus()
            End If

        End If
        If e.KeyCode = Keys.Escape Then dtpchdate.Focus()
    End Sub

    Private Sub txtbank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then txtcno.Focus()
    End Sub

    Private Sub dtpchdate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpchdate.ValueChanged
        Try


            ' Only the date parts are compared, so a cheque dated the same day as the payment
            ' raises no prompt.
            If dtpchdate.Value.Date < dtpPaydate.Value.Date Then
                MsgBox("Outdated cheque ! wish to continue", MsgBoxStyle.YesNo, "Machine purchase entry")

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnPay.KeyDown
        If e.KeyCode = Keys.Escape Then txtPAmt.Focus()
    End Sub

    ''' <summary>
    ''' Enter moves from the start date to the end date and then to the party box.
    ''' </summary>
    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyCode = Keys.Enter Then dtpTo.Focus()
    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbosuper.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            dtpFrom.Focus()
        End If
    End Sub


    ''' <summary>
    ''' This handler is raised on both check and uncheck, but acts only when rb1 becomes checked.
    ''' It is the cash-only mode: cheque fields are disabled, and "nill" fills the cheque number.
    ''' </summary>
    Private Sub rb1_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        If Not rb1.Checked Then Exit Sub
        txtPAmt.Clear()
        txtPAmt.Focus()
        dtpchdate.Enabled = False
        txtcno.Clear()
        txtamt.Clear()
        txtcno.Enabled = False
        txtamt.Enabled = False
        txtPAmt.Enabled = True
        txtPAmt.ReadOnly = False
        txtPAmt.Focus()

        rb5.Checked = False
        rb6.Checked = False
        ExpandablePanel1.Expanded = False
        ExpandablePanel1.Enabled = False
        txtbank.Text = ""
        txtbranch.Text = ""
        txtaccno.Text = ""
        txtcno.Text = "nill"
        txtbank.Enabled = False
        txtbranch.Enabled = False
        txtaccno.Enabled = False


        ' The cash-in-hand check runs inside a transaction on con1. If it throws, cash_bal stays 0
        ' and the code falls into the "enter cash in hand" branch, which disables txtPAmt.
        Dim cash_bal As Integer
        Try
            con1.Open()
            trans = con1.BeginTransaction
            cash_bal = cash.cashstatuscheck(com.fetch_company(), con1, trans)
            trans.Commit()
            con1.Close()
        Catch ex As Exception
            con1.Close()
        End Try

        If cash_bal = 0 Then
            MsgBox("Please enter the cashinhand amount", MsgBoxStyle.Information, "cash in hand entry")
            txtPAmt.Enabled = False

        Else

            Dim dr As New DataTable
            dr = cash.getcashinhand(com.fetch_company())

            ' Expects getcashinhand to return at least one row and shows its first cell rounded to
            ' a whole number.
            txtcashbal.Text = Math.Round(dr.Rows(0)(0))
            txtPAmt.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Cheque mode fixes the cash amount at 0 and makes it read-only, enables the cheque date,
    ''' bank, number and amount, collapses the "Both" panel and reloads the bank list. Unchecking
    ''' rb2 disables only the cheque amount, bank and cheque number.
    ''' </summary>
    Private Sub rb2_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged
        If rb2.Checked = True Then

            txtPAmt.Clear()
            txtcno.Clear()
            txtamt.Clear()
            txtPAmt.Text = 0
            txtbank.Focus()
            dtpchdate.Enabled = True
            txtbank.Enabled = True
            txtcno.Enabled = True
            txtPAmt.ReadOnly = True
            txtamt.Enabled = True
            rb5.Checked = False
            rb6.Checked = False
            txtbank.Text = ""
            txtbranch.Text = ""
            txtaccno.Text = ""
            txtcno.Text = ""
            txtbank.Focus()
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            loadbankname_dupe()
        Else
            txtamt.Enabled = False
            txtbank.Enabled = False
            txtcno.Enabled = False

        End If

    End Sub
    ''' <summary>
    ''' Clears txtbank's items before adding the first column of each row, so repeated mode switches
    ''' do not duplicate bank names.
    ''' </summary>
    Sub loadbankname_dupe()
        Dim dt As New DataTable
        dt = bank.getbankname1_dupe()
        txtbank.Items.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            txtbank.Items.Add(dt.Rows(i)(0))
        Next
    End Sub

    ''' <summary>
    ''' Cash-through-bank mode writes "nill" as the cheque number and disables the number and cheque
    ''' date. It enables bank, branch, account number and amount, fixes the cash amount at 0 and
    ''' unchecks the other three modes.
    ''' </summary>
    Private Sub rb3_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        If rb3.Checked = True Then

            txtcno.Clear()
            txtcno.Text = "nill"
            txtamt.Clear()
            txtbank.Focus()
            txtPAmt.Text = 0
            dtpchdate.Enabled = False
            txtbank.Enabled = True
            txtbranch.Enabled = True
            txtaccno.Enabled = True
            txtcno.Enabled = False
            rb2.Checked = False
            rb1.Checked = False
            rb4.Checked = False
            txtamt.Enabled = True
            txtPAmt.ReadOnly = True
            rb5.Checked = False
            rb6.Checked = False
            txtbank.Text = ""
            txtbranch.Text = ""
            txtaccno.Text = ""
            txtbank.Focus()
            dtpchdate.Enabled = False
            ExpandablePanel1.Expanded = False
            ExpandablePanel1.Enabled = False
            loadbankname_dupe()
        Else
            txtbank.Enabled = False
            txtcno.Enabled = False
            txtbranch.Enabled = False
            txtaccno.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' This handler has no check on rb4.Checked, so it also runs when rb4 is unchecked. It clears
    ''' the amounts, enables the cash amount, forces rb5 on and opens ExpandablePanel1.
    ''' </summary>
    Private Sub rb4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb4.CheckedChanged
        txtPAmt.Clear()
        txtcno.Clear()
        txtamt.Clear()
        txtPAmt.ReadOnly = False
        txtPAmt.Enabled = True

        rb5.Checked = True
        ExpandablePanel1.Enabled = True
        ExpandablePanel1.Expanded = True
        loadbankname_dupe()
    End Sub

    ''' <summary>
    ''' Acts on the fields only while rb4 is checked. With rb5 checked, the bank and cheque fields
    ''' and the cash amount are enabled. With rb5 unchecked, only txtamt stays enabled and the bank
    ''' fields and cash amount are disabled.
    ''' </summary>
    Private Sub rb5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb5.CheckedChanged
        If rb4.Checked = True Then
            txtPAmt.Clear()
            txtcno.Clear()
            txtamt.Clear()
            If rb5.Checked = True Then
                txtbank.Enabled = True
                txtcno.Enabled = True
                txtPAmt.Enabled = True
                txtPAmt.ReadOnly = False
                txtamt.Enabled = True
                txtbranch.Enabled = True
                txtaccno.Enabled = True
                txtbank.Text = ""
                txtbranch.Text = ""
                txtaccno.Text = ""
                txtcno.Text = ""
                txtbank.Focus()
                loadbankname_dupe()
                dtpchdate.Enabled = True
            Else
                txtbank.Enabled = False
                txtbranch.Enabled = False
                txtaccno.Enabled = False
                txtcno.Enabled = False
                txtamt.Enabled = True
                txtPAmt.Enabled = False
            End If
        Else

        End If
        ' The cash balance is checked on every rb5 change, even outside rb4 mode. Its result sets
        ' txtPAmt's enabled state last, so a nonzero balance re-enables the cash amount disabled
        ' just above. A rollback is attempted only when trans belongs to con1.
        Dim cash_bal As Integer
        Try
            con1.Open()
            trans = con1.BeginTransaction
            cash_bal = cash.cashstatuscheck(com.fetch_company(), con1, trans)
            trans.Commit()
            con1.Close()
        Catch ex As Exception
            If trans IsNot Nothing AndAlso trans.Connection Is con1 Then
                trans.Rollback()
            End If
            con1.Close()
        End Try

        If cash_bal = 0 Then
            MsgBox("Please enter the cashinhand amount", MsgBoxStyle.Information, "cash in hand entry")
            txtPAmt.Enabled = False

        Else


            Dim dr As New DataTable
            dr = cash.getcashinhand(com.fetch_company())

            txtcashbal.Text = Math.Round(dr.Rows(0)(0))
            txtPAmt.Enabled = True
        End If
    End Sub

End Class
