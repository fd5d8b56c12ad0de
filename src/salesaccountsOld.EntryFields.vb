' Handlers for a payment entry form against a party chosen in cbosuper. Changing either date
' picker or pressing Enter in cbosuper reloads the grid through fetchdetails. Clicking a row's
' select cell copies an existing payment into the entry fields and switches the form from pay to
' modify mode. changes() recomputes the balance in txtBAmt from the total, paid, cheque and
' receipt amounts, using the formula chosen by the shared Trn_Type and CheckIsCreditor values. A
' caught exception closes the form and shows login.
Imports System.Data.SqlClient
Partial Public Class salesaccountsOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Either date change re-runs fetchdetails so the grid follows the selected range. Any
    ''' exception here closes the form.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Try
            fetchdetails()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        Try
            fetchdetails()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try

    End Sub

    Private Sub txtsuper_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        clear()

    End Sub

    ''' <summary>
    ''' Returns the form to a fresh entry state. It re-enables btnPay and shows the total and
    ''' balance controls that a grid row selection hides, which undoes modify mode.
    ''' </summary>
    Sub clear()
        cbosuper.Clear()
        dgv.Rows.Clear()
        dtpPaydate.Text = System.DateTime.Today
        btnPay.Enabled = True
        txtbank.Text = ""
        txtNarration.Clear()
        txtcamt.Clear()
        txtcno.Clear()
        dtpcdate.Value = System.DateTime.Today
        txtPAmt.Clear()
        rb1.Checked = True
        txtGtotal.Visible = True
        Label19.Visible = True
        Label12.Visible = True
        txtBAmt.Visible = True
        txtBalance.Clear()
        txtRctAmt.Clear()
        txtpaidamt.Clear()
    End Sub

    ''' <summary>
    ''' Unlike clear, this keeps the party and cheque fields, but takes a new id for lblid from
    ''' op.gen_id_SA and re-enables GroupBox8.
    ''' </summary>
    Sub clear1()
        GroupBox8.Enabled = True
        dgv.Rows.Clear()
        txtGtotal.Clear()
        txtPAmt.Clear()
        txtBAmt.Clear()
        dtpPaydate.Text = System.DateTime.Today
        lblid.Text = op.gen_id_SA
        rb1.Checked = True

    End Sub

    Private Sub cbosuper_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            fetchdetails()
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try

    End Sub

    ''' <summary>
    ''' Enter runs IsCreditor, fetchdetails and GetRctAmount in that order. The Trn_Type block below
    ''' runs on every key press in cbosuper, not only on Enter.
    ''' </summary>
    Private Sub cbosuper_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbosuper.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                IsCreditor()
                fetchdetails()
                GetRctAmount()
            End If

            If Trn_Type <> "" Then
                txtRctAmt.Text = GetRctAmount()
                lblRctAmt.Visible = True
                txtRctAmt.Visible = True
                If CheckIsCreditor = True Then
                    txttotalamt.Text = GetActualAmt()
                    ' The balance and grand total both become the actual amount plus the amount
                    ' already paid, so 1000 and 200 give 1200.
                    txtBalance.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                    txtGtotal.Text = Val(txttotalamt.Text) + Val(txtpaidamt.Text)
                End If
                ' Recomputes txtBAmt from the values just set.
                changes()
            Else
                ' With no Trn_Type, the receipt amount is zeroed and hidden, so the first branch
                ' of changes applies.
                txtRctAmt.Text = "0.00"
                lblRctAmt.Visible = False
                txtRctAmt.Visible = False
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub

    ''' <summary>
    ''' Unlocks the party selection, clears the fields, takes a new id and then reruns the load
    ''' handler, in that order.
    ''' </summary>
    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        Try
            GroupBox8.Enabled = True
            cbosuper.Enabled = True
            clear()
            lblid.Text = op.gen_id_SA
            salesaccounts_Load(sender, e)

        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub

    Private Sub dgv_CellContentClick_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            ' Only clicks in the colselect column act, and a blank select cell is ignored.
            If (dgv.Columns(e.ColumnIndex).Name = "colselect") Then

                If (dgv.CurrentRow.Cells("colselect").Value = "") Then
                    Exit Sub

                Else

                    ' Only rows whose third cell reads "0" are loaded for editing. Any other row
                    ' only shows a message.
                    If (dgv.CurrentRow.Cells(2).Value.ToString = "0") Then
                        lblno.Text = dgv.CurrentRow.Cells(11).Value
                        Dim paymode As String = dgv.CurrentRow.Cells(5).Value
                        Dim check As String = dgv.CurrentRow.Cells("colCheckstate").Value

                        ' The paymode text selects the matching radio button. "Both" also reads
                        ' colCheckstate to choose between rb5 and rb6.
                        If paymode = "Cash" Then
                            rb1.Checked = True
                            Dim Chequestate As Integer = 0
                        End If

                        If paymode = "Checque thru bank" Then
                            rb2.Checked = True
                            Dim Chequestate As Integer = 1
                        End If
                        If paymode = "Cash thru bank" Then
                            rb3.Checked = True
                            Dim Chequestate As Integer = 0
                        End If

                        If paymode = "Both" Then
                            rb4.Checked = True
                            If check = "True" Then
                                rb5.Checked = True
                                Dim Chequestate As Integer = 1
                            Else
                                rb6.Checked = True
                                Dim Chequestate As Integer = 0
                            End If
                        End If
                        ' Cell 6 holds the bank, cell 7 the cheque number (copied into three
                        ' boxes), 8 the cheque amount, 9 the cheque date and 10 the paid amount.
                        ' Amounts are rounded to two decimals, so 12.346 becomes 12.35.
                        txtbank.Text = dgv.CurrentRow.Cells(6).Value
                        txtcno.Text = dgv.CurrentRow.Cells(7).Value
                        txtcheque.Text = dgv.CurrentRow.Cells(7).Value
                        txtmodchno.Text = dgv.CurrentRow.Cells(7).Value
                        txtcamt.Text = Math.Round(dgv.CurrentRow.Cells(8).Value, 2)
                        txtmodchamt.Text = Math.Round(dgv.CurrentRow.Cells(8).Value, 2)
                        dtpcdate.Text = dgv.CurrentRow.Cells(9).Value
                        txtPAmt.Text = Math.Round(dgv.CurrentRow.Cells(10).Value, 2)
                        txtmodpamt.Text = Math.Round(dgv.CurrentRow.Cells(10).Value, 2)
                        lblno.Text = dgv.CurrentRow.Cells(11).Value
                        ' Modify mode enables btnmodify, disables btnPay and hides the total and
                        ' balance controls until clear runs.
                        btnmodify.Enabled = True
                        btnPay.Enabled = False
                        txtGtotal.Visible = False
                        Label19.Visible = False
                        Label12.Visible = False
                        txtBAmt.Visible = False
                        lblid.Text = dgv.CurrentRow.Cells("colSid").Value
                        txtbranch.Text = dgv.CurrentRow.Cells("colBranch").Value
                        txtaccno.Text = dgv.CurrentRow.Cells("colAccno").Value
                        txtmodacno.Text = dgv.CurrentRow.Cells("colAccno").Value
                        dtpPaydate.Text = dgv.CurrentRow.Cells("colpaydate").Value
                        ' The lookup key is "sa", then the trimmed upper-case party text, then the
                        ' row number. Party "abc" on row "5" gives "saABC5".
                        txtoeid.Text = getoeid("sa" + cbosuper.Text.Trim.ToUpper + lblno.Text.Trim)
                        Dim ChecqueState As String
                        ' The status is looked up by bank, branch, account and cheque number.
                        ' "True" locks the cheque fields and the group box. Under rb2 modification
                        ' is blocked entirely; otherwise btnmodify stays enabled.
                        ChecqueState = getchequestatussearch(dgv.CurrentRow.Cells("colbank").Value, dgv.CurrentRow.Cells("colBranch").Value, dgv.CurrentRow.Cells("colAccno").Value, txtcno.Text.Trim)
                        If ChecqueState = "True" Then
                            MsgBox("Passed cheque amount can't be modified!")
                            txtcamt.Enabled = False
                            txtcno.Enabled = False
                            txtbank.Enabled = False
                            txtbranch.Enabled = False
                            txtaccno.Enabled = False
                            GroupBox8.Enabled = False
                            If rb2.Checked = True Then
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

            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try

    End Sub

    Private Sub txtchamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        changes()

    End Sub

    ''' <summary>
    ''' Sets txtBAmt using one of three formulas, chosen by Trn_Type and CheckIsCreditor. It is
    ''' called from both the cbosuper key handler and the paid amount handler. Any exception leaves
    ''' txtBAmt as it was.
    ''' </summary>
    Sub changes()

        Try
            If Trn_Type = "" Then

                ' Without a transaction type: total minus paid minus cheque amount, so 1000 − (300
                ' + 200) = 500.
                txtBAmt.Text = Val(txtGtotal.Text.Trim) - (Val(txtPAmt.Text.Trim().Trim) + Val(txtcamt.Text.Trim))

            ElseIf CheckIsCreditor = False Then
                ' A non-creditor also adds back the receipt amount, so with a receipt of 100 the
                ' same figures give 600.
                txtBAmt.Text = Val(txtGtotal.Text.Trim) - (Val(txtPAmt.Text.Trim().Trim) + Val(txtcamt.Text.Trim)) + Val(txtRctAmt.Text)

            Else

                ' A creditor adds the paid and cheque amounts to the total and subtracts the
                ' receipt: 1000 + 500 − 100 = 1400.
                txtBAmt.Text = Val(txtGtotal.Text) + (Val(txtPAmt.Text) + Val(txtcamt.Text)) - Val(txtRctAmt.Text)

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Every edit to the paid amount refreshes the balance.
    ''' </summary>
    Private Sub txtPAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPAmt.TextChanged
        changes()
    End Sub

    ''' <summary>
    ''' Enter moves to the cheque date when it can take focus, otherwise to the cheque amount.
    ''' Escape steps back to the account number.
    ''' </summary>
    Private Sub txtcno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcno.KeyDown
        If e.KeyCode = Keys.Enter Then
            If dtpcdate.CanFocus = True Then
                dtpcdate.Focus()
            Else
                txtcamt.Focus()
            End If
        End If
        If (e.KeyCode = Keys.Escape) Then
            txtaccno.Focus()
        End If

    End Sub

    Private Sub txtchamt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Enter) Then
            dtpcdate.Focus()

        End If
        If (e.KeyCode = Keys.Escape) Then
            txtcno.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the paid amount, and Escape goes back to the cheque amount.
    ''' </summary>
    Private Sub dtpchdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpcdate.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            txtPAmt.Focus()

        End If
        If (e.KeyCode = Keys.Escape) Then
            txtcamt.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Enter goes to whichever of Pay or Modify is enabled, following the mode set by clear or the
    ''' grid click.
    ''' </summary>
    Private Sub txtPAmt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPAmt.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            If btnPay.Enabled = True Then
                btnPay.Focus()
            Else
                btnmodify.Focus()

            End If
        End If
        If (e.KeyCode = Keys.Escape) Then
            dtpcdate.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the bank name to the cheque number.
    ''' </summary>
    Private Sub txtbank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbank.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            txtcno.Focus()
        End If
    End Sub

End Class
